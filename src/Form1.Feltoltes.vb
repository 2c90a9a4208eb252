Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Packs and uploads in up to two passes. kijeloltFeladatok runs the pass over the checked data
    ''' folders and program folders, with CheckBox2 choosing the file-type filter. egyebFajlok runs
    ''' the pass over PendingItems, with szurokkel choosing the filter. When Message is "SFTP" every archive goes over
    ''' one shared session; otherwise each archive goes to feltoltfile. Each archive is written
    ''' under the folder in filename and named after the last part of its source path.
    ''' </summary>
    Public Sub becsomagol1(ByVal kijeloltFeladatok, ByVal egyebFajlok, ByVal szurokkel)
        ' Any runtime error jumps to the handler and stops the whole run, whether it comes from
        ' connecting, splitting a path list, deleting an old archive, the archiver or an upload.
        ' Items after the failing one are not packed.
        On Error GoTo vege
        If Message = "SFTP" Then
            ' FirstToken is passed as the host, with FtpUser and FtpPassword as the credentials.
            Dim par As New Jscape.Ssh.SshParameters(FirstToken, FtpUser, FtpPassword)
            Dim sftp As New Jscape.Sftp.Sftp(par)
            sftp.LicenseKey = "YOUR-SSH-FACTORY-LICENSE-KEY"
            ' One connection serves every upload in both passes. It is closed at the end of the
            ' run and in the error handler.
            sftp.Connect()
            Dim feladatLista As New Collection
            Dim l As Double
            Dim p As Double
            Dim q As Double
            Dim ismetlodik As Boolean
            Dim filen, filen2, filename2 As String
            filen = ""
            If kijeloltFeladatok Then
                ' An unchecked CheckBox2 means no type filter, so vege is not rebuilt and whole
                ' files and folders are packed.
                If CheckBox2.Checked <> True Then
                    mindene = True
                Else
                    mindene = False
                    l = 0
                    ' Clearing stops at the first empty slot. vege must therefore stay a list
                    ' packed from index 0, with an empty string after its last entry.
                    Do Until vege(l) = ""
                        vege(l) = ""
                        l = l + 1
                    Loop
                    ElementIndex = 1
                    ItemOffset = 0
                    p = 0
                    ' The loop stops when ElementIndex equals CountElements(), so only indices 1
                    ' to CountElements() - 1 are read. With CountElements() = 4, elements 1, 2 and
                    ' 3 are read.
                    Do Until ElementIndex = CountElements()
                        If elemekch(ElementIndex) = True Then
                            If InStr(elemek(ElementIndex), ";") <> 0 Then
                                CurrentLine = elemek(ElementIndex)
                                ' Ends only when ReadToken has consumed CurrentLine down to an
                                ' empty string. Each call fills the next vege slot.
                                Do Until CurrentLine = ""
                                    vege(p + ItemOffset) = ReadToken()
                                    ItemOffset = ItemOffset + 1
                                Loop
                                ' Together with the p increment this advances the write position
                                ' by exactly the number of tokens read. Example: "doc" sits in
                                ' slot 0, then an element giving tokens A and B fills slots 1 and
                                ' 2; ItemOffset ends at 1 and p at 2, so the next entry lands in
                                ' slot 3.
                                ItemOffset = ItemOffset - 1
                                p = p + 1
                            Else
                                ' The first two characters are dropped, so an entry such as
                                ' "*.pdf" becomes "pdf". This fits the "\*." prefix added when
                                ' folders are packed by type.
                                vege(p + ItemOffset) = elemek(ElementIndex).Substring(2)
                                p = p + 1
                            End If
                        End If
                        ElementIndex = ElementIndex + 1
                    Loop
                    ' ExtensionCount is set to the number of filled vege slots. The duplicate removal
                    ' below subtracts one for each entry it drops.
                    ExtensionCount = p + ItemOffset
                End If
                l = 0
                ' Removes repeated extensions and keeps the first occurrence, so the same type is
                ' not added twice to one archive. It runs even when vege was not rebuilt above.
                Do Until vege(l) = ""
                    ismetlodik = False
                    Dim x As Double
                    x = 0
                    ' With l = 0 this loop does not run, so the first entry is never removed.
                    For x = 0 To l - 1
                        If vege(l) = vege(x) Then
                            ismetlodik = True
                            Exit For
                        End If
                    Next
                    If ismetlodik = True Then
                        ExtensionCount = ExtensionCount - 1
                        x = l
                        ' Shifts the later entries one slot to the left. The copy reads vege(x +
                        ' 1), so there must be an empty slot past the last entry, and the line
                        ' after the loop clears the slot that is now past the end.
                        Do Until vege(x) = ""
                            vege(x) = vege(x + 1)
                            x = x + 1
                        Loop
                        vege(x) = ""
                        ' The entry shifted into slot l is checked next.
                        l = l - 1
                    End If
                    l = l + 1
                Loop
                ' When mindene is True, each selected path is packed whole. When it is False,
                ' single files are packed only when szabademasolni allows them, and folders only
                ' with the extensions in vege.
                If mindene = True Then
                    If AnyFileItemChecked() = True Then
                        l = 1
                        ' FileItems, fich and szink share indices that start at 1. The list ends
                        ' at the first empty FileItems entry.
                        Do Until FileItems(l) = ""
                            If fich(l) = True Then
                                feladatLista.Add(szink(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        ' Collection indices start at 1, so x runs from 1 to feladatLista.Count.
                        For x = 1 To feladatLista.Count
                            masol = feladatLista(x)
                            ' Each szink entry is a list of paths, each one closed by "¤".
                            ' Example: "C:\Data\a.txt¤D:\Docs¤" gives two passes, one for
                            ' "C:\Data\a.txt" and one for "D:\Docs". A last path without a closing
                            ' "¤" makes Substring fail once the text runs out, which ends the run
                            ' through the handler.
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                ' A dot in the last part of the path sends it down the single-file
                                ' branch unless it is an existing folder; a dot in a parent folder
                                ' name does not.
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    ' InStr is 1-based, so Substring(InStr(...)) drops everything
                                    ' up to and including the backslash; this repeats until no
                                    ' backslash is left. Example: "C:\Data\report.xlsx" becomes
                                    ' "Data\report.xlsx", then "report.xlsx".
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    ' Trims from the end back to the last dot, then removes the
                                    ' dot itself, before ".zip" is added. Example: with filename
                                    ' "D:\tmp", "D:\tmp\report.xlsx" becomes "D:\tmp\report" and
                                    ' then "D:\tmp\report.zip".
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    ' The 7-Zip "a" command adds to an archive that already
                                    ' exists, so an old archive of the same name is removed first
                                    ' to keep stale entries out of it.
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    ' Runs 7za hidden and waits for it to exit, so the archive is
                                    ' complete before it is uploaded. Example command: "C:\Program
                                    ' Files\zenmevex\7za" a -tzip "D:\tmp\report.zip"
                                    ' "C:\Data\report.xlsx".
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    ' Source paths are collected with a "|" after each one. The
                                    ' path is added before the upload call, so when an upload
                                    ' fails the handler is reached with that path already listed.
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    ' Uses the session opened at the top rather than a new
                                    ' connection per archive.
                                    feltoltfiles(filename2, sftp)
                                Else
                                    ' A folder, or a path whose last part has no dot, is packed as a
                                    ' folder, and the archive takes the folder name plus ".zip".
                                    ' Example: "D:\Docs" gives filename & "\Docs.zip".
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfiles(filename2, sftp)
                                End If
                            Loop
                        Next
                    End If
                    ' Same packing for the checked program folders. These come from szinkprogram,
                    ' with pich and PathItems in place of szink, fich and FileItems.
                    Dim programLista As New Collection
                    If AnyPathItemChecked() = True Then
                        l = 1
                        Do Until PathItems(l) = ""
                            If pich(l) = True Then
                                programLista.Add(szinkprogram(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        For x = 1 To programLista.Count
                            masol = programLista(x)
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfiles(filename2, sftp)
                                Else
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfiles(filename2, sftp)
                                End If
                            Loop
                        Next
                    End If
                Else
                    If AnyFileItemChecked() = True Then
                        l = 1
                        Do Until FileItems(l) = ""
                            If fich(l) = True Then
                                feladatLista.Add(szink(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        For x = 1 To feladatLista.Count
                            masol = feladatLista(x)
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    ' mostigennem is reset here, and only szabademasolni can set
                                    ' it to True. When it stays False the file is neither packed,
                                    ' recorded nor uploaded.
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    If mostigennem = True Then
                                        If My.Computer.FileSystem.FileExists(filename2) Then
                                            My.Computer.FileSystem.DeleteFile(filename2)
                                        End If
                                        mithajt(21) = "FP"
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                        mittoltfel = mittoltfel & masol1 & "|"
                                        feltoltfiles(filename2, sftp)
                                    End If
                                Else
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    ' l is reused as the index into vege. The loop over FileItems
                                    ' that also used it has already finished.
                                    l = 0
                                    mithajt(21) = "FP"
                                    Do Until vege(l) = ""
                                        ' One archiver call per extension, all into the same
                                        ' archive, with -r to search subfolders. Example: vege
                                        ' holding "pdf" and "doc" gives two calls, for
                                        ' "D:\Docs\*.pdf" and "D:\Docs\*.doc", and one archive
                                        ' holding both types.
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & "/*." & vege(l) & Chr(34) & " -r", vbHide, True)
                                        l = l + 1
                                    Loop
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfiles(filename2, sftp)
                                End If
                            Loop
                        Next
                    End If
                    Dim programLista As New Collection
                    If AnyPathItemChecked() = True Then
                        l = 1
                        Do Until PathItems(l) = ""
                            If pich(l) = True Then
                                programLista.Add(szinkprogram(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        For x = 1 To programLista.Count
                            masol = programLista(x)
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    If mostigennem = True Then
                                        mithajt(21) = "FP"
                                        If My.Computer.FileSystem.FileExists(filename2) Then
                                            My.Computer.FileSystem.DeleteFile(filename2)
                                        End If
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                        mittoltfel = mittoltfel & masol1 & "|"
                                        feltoltfiles(filename2, sftp)
                                    End If
                                Else
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    l = 0
                                    mithajt(21) = "FP"
                                    Do Until vege(l) = ""
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & "/*." & vege(l) & Chr(34) & " -r", vbHide, True)
                                        l = l + 1
                                    Loop
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfiles(filename2, sftp)
                                End If
                            Loop
                        Next
                    End If
                End If
            End If
            ' Second pass, over PendingItems. Here szurokkel plays the part that CheckBox2 played in
            ' the first pass.
            If egyebFajlok = True Then
                Dim egyebLista As New Collection
                filen = ""
                filen2 = ""
                filename2 = ""
                ' With szurokkel False, vege is left as it is, possibly as built by the first pass.
                If szurokkel = False Then
                    mindene = True
                Else
                    mindene = False
                    l = 0
                    Do Until vege(l) = ""
                        vege(l) = ""
                        l = l + 1
                    Loop
                    ElementIndex = 1
                    ItemOffset = 0
                    p = 0
                    Do Until ElementIndex = CountElements()
                        If elemekch(ElementIndex) = True Then
                            If InStr(elemek(ElementIndex), ";") <> 0 Then
                                CurrentLine = elemek(ElementIndex)
                                Do Until CurrentLine = ""
                                    ' Same slot arithmetic as in the first pass: k tokens fill k
                                    ' consecutive slots.
                                    vege(p + ItemOffset) = ReadToken()
                                    ItemOffset = ItemOffset + 1
                                Loop
                                ItemOffset = ItemOffset - 1
                                p = p + 1
                            Else
                                vege(p + ItemOffset) = elemek(ElementIndex).Substring(2)
                                p = p + 1
                            End If
                        End If
                        ElementIndex = ElementIndex + 1
                    Loop
                    ExtensionCount = p + ItemOffset
                End If
                q = 0
                ismetlodik = False
                l = 0
                ' Same duplicate removal as in the first pass; it again needs an empty slot after
                ' the last entry.
                Do Until vege(l) = ""
                    ismetlodik = False
                    Dim x As Double
                    x = 0
                    For x = 0 To l - 1
                        If vege(l) = vege(x) Then
                            ismetlodik = True
                            Exit For
                        End If
                    Next
                    If ismetlodik = True Then
                        ExtensionCount = ExtensionCount - 1
                        x = l
                        Do Until vege(x) = ""
                            vege(x) = vege(x + 1)
                            x = x + 1
                        Loop
                        vege(x) = ""
                        ' The entry shifted into slot l is checked next.
                        l = l - 1
                    End If
                    l = l + 1
                Loop
                If mindene = True Then
                    ' PendingItems is read from index 0, unlike the 1-based FileItems. Each item
                    ' gets a closing "¤" so the path splitting below sees a one-path list.
                    For l = 0 To PendingItems.Count - 1
                        egyebLista.Add(PendingItems(l) & "¤")
                    Next
                    Dim x As Double
                    For x = 1 To egyebLista.Count
                        masol = egyebLista(x)
                        Do Until Len(masol) = 0
                            masol1 = ""
                            Do Until masol.Substring(0, 1) = "¤"
                                masol1 = masol1 & masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)
                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            Do Until Len(masol2) = 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)
                            Loop
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                Do Until filename2.Substring(Len(filename2) - 1) = "."
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                Loop
                                filename2 = filename2.Substring(0, Len(filename2) - 1)
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                If My.Computer.FileSystem.FileExists(filename2) Then
                                    My.Computer.FileSystem.DeleteFile(filename2)
                                End If
                                mithajt(21) = "FP"
                                Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                mittoltfel = mittoltfel & masol1 & "|"
                                feltoltfiles(filename2, sftp)
                            Else
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                If My.Computer.FileSystem.FileExists(filename2) Then
                                    My.Computer.FileSystem.DeleteFile(filename2)
                                End If
                                mithajt(21) = "FP"
                                Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                mittoltfel = mittoltfel & masol1 & "|"
                                feltoltfiles(filename2, sftp)
                            End If
                        Loop
                    Next
                Else
                    'tobb terv van, vagy csak nem minden van benne a listában!
                    For l = 0 To PendingItems.Count - 1
                        egyebLista.Add(PendingItems(l) & "¤")
                    Next
                    Dim x As Double
                    For x = 1 To egyebLista.Count
                        masol = egyebLista(x)
                        Do Until Len(masol) = 0
                            masol1 = ""
                            Do Until masol.Substring(0, 1) = "¤"
                                masol1 = masol1 & masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)
                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            Do Until Len(masol2) = 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)
                            Loop
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                Do Until filename2.Substring(Len(filename2) - 1) = "."
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                Loop
                                filename2 = filename2.Substring(0, Len(filename2) - 1)
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                mostigennem = False
                                szabademasolni(masol1)
                                ' Same rule as the file filter in the first pass: the file is
                                ' packed only when szabademasolni sets mostigennem to True.
                                If mostigennem = True Then
                                    mithajt(21) = "FP"
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfiles(filename2, sftp)
                                End If
                            Else
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                If My.Computer.FileSystem.FileExists(filename2) Then
                                    My.Computer.FileSystem.DeleteFile(filename2)
                                End If
                                l = 0
                                mithajt(21) = "FP"
                                Do Until vege(l) = ""
                                    ' One call per extension in vege, all adding to the one
                                    ' archive that was deleted just before.
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & "/*." & vege(l) & Chr(34) & " -r", vbHide, True)
                                    l = l + 1
                                Loop
                                mittoltfel = mittoltfel & masol1 & "|"
                                feltoltfiles(filename2, sftp)
                            End If
                        Loop
                    Next
                End If
            End If
            ' mithajt(20) gets "VEG" both on the normal end and in the handler, so whatever reads
            ' it sees the same value however the run ended.
            mithajt(20) = "VEG"
            sftp.Disconnect()
            Exit Sub
' Shows the error text and abandons the rest of the run; nothing is retried.
vege:       MsgBox(Err.Description)
            ' Checked because On Error covers the whole method, so the handler can also be reached
            ' from the FTP branch, where no session is opened.
            If Message = "SFTP" Then
                sftp.Disconnect()
            End If
            mithajt(20) = "VEG"
            Exit Sub
        Else
            ' FTP branch: the same two passes, step for step, with each archive handed to
            ' feltoltfile on its own instead of over a shared session.
            Dim feladatLista As New Collection
            Dim l As Double
            Dim p As Double
            Dim q As Double
            Dim ismetlodik As Boolean
            Dim filen, filen2, filename2 As String
            filen = ""
            If kijeloltFeladatok Then
                ' As in the SFTP branch, an unchecked CheckBox2 leaves vege untouched and packs
                ' whole paths.
                If CheckBox2.Checked <> True Then
                    mindene = True
                Else
                    mindene = False
                    l = 0
                    Do Until vege(l) = ""
                        vege(l) = ""
                        l = l + 1
                    Loop
                    ElementIndex = 1
                    ItemOffset = 0
                    p = 0
                    Do Until ElementIndex = CountElements()
                        If elemekch(ElementIndex) = True Then
                            If InStr(elemek(ElementIndex), ";") <> 0 Then
                                CurrentLine = elemek(ElementIndex)
                                Do Until CurrentLine = ""
                                    vege(p + ItemOffset) = ReadToken()
                                    ItemOffset = ItemOffset + 1
                                Loop
                                ItemOffset = ItemOffset - 1
                                p = p + 1
                            Else
                                vege(p + ItemOffset) = elemek(ElementIndex).Substring(2)
                                p = p + 1
                            End If
                        End If
                        ElementIndex = ElementIndex + 1
                    Loop
                    ExtensionCount = p + ItemOffset
                End If
                l = 0
                ' Keeps the first occurrence of each extension; the shift needs an empty slot past
                ' the last entry.
                Do Until vege(l) = ""
                    ismetlodik = False
                    Dim x As Double
                    x = 0
                    For x = 0 To l - 1
                        If vege(l) = vege(x) Then
                            ismetlodik = True
                            Exit For
                        End If
                    Next
                    If ismetlodik = True Then
                        ExtensionCount = ExtensionCount - 1
                        x = l
                        Do Until vege(x) = ""
                            vege(x) = vege(x + 1)
                            x = x + 1
                        Loop
                        vege(x) = ""
                        ' The entry shifted into slot l is checked next.
                        l = l - 1
                    End If
                    l = l + 1
                Loop
                If mindene = True Then
                    If AnyFileItemChecked() = True Then
                        l = 1
                        Do Until FileItems(l) = ""
                            If fich(l) = True Then
                                feladatLista.Add(szink(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        For x = 1 To feladatLista.Count
                            masol = feladatLista(x)
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    ' No session argument here; feltoltfile is called once for
                                    ' each archive.
                                    feltoltfile(filename2)
                                Else
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfile(filename2)
                                End If
                            Loop
                        Next
                    End If
                    Dim programLista As New Collection
                    If AnyPathItemChecked() = True Then
                        l = 1
                        Do Until PathItems(l) = ""
                            If pich(l) = True Then
                                programLista.Add(szinkprogram(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        For x = 1 To programLista.Count
                            masol = programLista(x)
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfile(filename2)
                                Else
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfile(filename2)
                                End If
                            Loop
                        Next
                    End If
                Else
                    If AnyFileItemChecked() = True Then
                        l = 1
                        Do Until FileItems(l) = ""
                            If fich(l) = True Then
                                feladatLista.Add(szink(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        For x = 1 To feladatLista.Count
                            masol = feladatLista(x)
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    ' Only a file that szabademasolni marks with mostigennem =
                                    ' True is packed, recorded and uploaded.
                                    If mostigennem = True Then
                                        If My.Computer.FileSystem.FileExists(filename2) Then
                                            My.Computer.FileSystem.DeleteFile(filename2)
                                        End If
                                        mithajt(21) = "FP"
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                        mittoltfel = mittoltfel & masol1 & "|"
                                        feltoltfile(filename2)
                                    End If
                                Else
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    l = 0
                                    mithajt(21) = "FP"
                                    Do Until vege(l) = ""
                                        ' Same per-extension calls as in the SFTP branch. With -r,
                                        ' each extension is searched in all subfolders of masol1.
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & "/*." & vege(l) & Chr(34) & " -r", vbHide, True)
                                        l = l + 1
                                    Loop
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfile(filename2)
                                End If
                            Loop
                        Next
                    End If
                    Dim programLista As New Collection
                    If AnyPathItemChecked() = True Then
                        l = 1
                        Do Until PathItems(l) = ""
                            If pich(l) = True Then
                                programLista.Add(szinkprogram(l))
                            End If
                            l = l + 1
                        Loop
                        Dim x As Double
                        For x = 1 To programLista.Count
                            masol = programLista(x)
                            Do Until Len(masol) = 0
                                masol1 = ""
                                Do Until masol.Substring(0, 1) = "¤"
                                    masol1 = masol1 & masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                                talalte = False
                                Do Until Len(masol2) = 0
                                    If masol2.Substring(0, 1) = "." Then
                                        talalte = True
                                    End If
                                    masol2 = masol2.Substring(1)
                                Loop
                                If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    Do Until filename2.Substring(Len(filename2) - 1) = "."
                                        filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    Loop
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    If mostigennem = True Then
                                        mithajt(21) = "FP"
                                        If My.Computer.FileSystem.FileExists(filename2) Then
                                            My.Computer.FileSystem.DeleteFile(filename2)
                                        End If
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                        mittoltfel = mittoltfel & masol1 & "|"
                                        feltoltfile(filename2)
                                    End If
                                Else
                                    filen = masol1
                                    Do Until InStr(filen, Elvalaszto) = 0
                                        filen = filen.Substring(InStr(filen, Elvalaszto))
                                    Loop
                                    filename2 = filename & Elvalaszto & filen
                                    FinishText = "zip"
                                    filename2 = filename2 & "." & FinishText
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    l = 0
                                    mithajt(21) = "FP"
                                    Do Until vege(l) = ""
                                        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & "/*." & vege(l) & Chr(34) & " -r", vbHide, True)
                                        l = l + 1
                                    Loop
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfile(filename2)
                                End If
                            Loop
                        Next
                    End If
                End If
            End If
            If egyebFajlok = True Then
                Dim egyebLista As New Collection
                filen = ""
                filen2 = ""
                filename2 = ""
                ' szurokkel chooses the filter for PendingItems in this branch too. When it is False,
                ' vege keeps whatever the first pass left in it.
                If szurokkel = False Then
                    mindene = True
                Else
                    mindene = False
                    l = 0
                    Do Until vege(l) = ""
                        vege(l) = ""
                        l = l + 1
                    Loop
                    ElementIndex = 1
                    ItemOffset = 0
                    p = 0
                    Do Until ElementIndex = CountElements()
                        If elemekch(ElementIndex) = True Then
                            If InStr(elemek(ElementIndex), ";") <> 0 Then
                                CurrentLine = elemek(ElementIndex)
                                Do Until CurrentLine = ""
                                    vege(p + ItemOffset) = ReadToken()
                                    ItemOffset = ItemOffset + 1
                                Loop
                                ItemOffset = ItemOffset - 1
                                p = p + 1
                            Else
                                vege(p + ItemOffset) = elemek(ElementIndex).Substring(2)
                                p = p + 1
                            End If
                        End If
                        ElementIndex = ElementIndex + 1
                    Loop
                    ExtensionCount = p + ItemOffset
                End If
                q = 0
                ismetlodik = False
                l = 0
                Do Until vege(l) = ""
                    ismetlodik = False
                    Dim x As Double
                    x = 0
                    For x = 0 To l - 1
                        If vege(l) = vege(x) Then
                            ismetlodik = True
                            Exit For
                        End If
                    Next
                    If ismetlodik = True Then
                        ExtensionCount = ExtensionCount - 1
                        x = l
                        Do Until vege(x) = ""
                            vege(x) = vege(x + 1)
                            x = x + 1
                        Loop
                        vege(x) = ""
                        ' The entry shifted into slot l is checked next.
                        l = l - 1
                    End If
                    l = l + 1
                Loop
                If mindene = True Then
                    For l = 0 To PendingItems.Count - 1
                        ' Each PendingItems entry, read from index 0, is closed with "¤" to form a
                        ' one-path list.
                        egyebLista.Add(PendingItems(l) & "¤")
                    Next
                    Dim x As Double
                    For x = 1 To egyebLista.Count
                        masol = egyebLista(x)
                        Do Until Len(masol) = 0
                            masol1 = ""
                            Do Until masol.Substring(0, 1) = "¤"
                                masol1 = masol1 & masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)
                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            Do Until Len(masol2) = 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)
                            Loop
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                Do Until filename2.Substring(Len(filename2) - 1) = "."
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                Loop
                                filename2 = filename2.Substring(0, Len(filename2) - 1)
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                If My.Computer.FileSystem.FileExists(filename2) Then
                                    My.Computer.FileSystem.DeleteFile(filename2)
                                End If
                                mithajt(21) = "FP"
                                Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                mittoltfel = mittoltfel & masol1 & "|"
                                feltoltfile(filename2)
                            Else
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                If My.Computer.FileSystem.FileExists(filename2) Then
                                    My.Computer.FileSystem.DeleteFile(filename2)
                                End If
                                mithajt(21) = "FP"
                                Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                mittoltfel = mittoltfel & masol1 & "|"
                                feltoltfile(filename2)
                            End If
                        Loop
                    Next
                Else
                    'tobb terv van, vagy csak nem minden van benne a listában!
                    For l = 0 To PendingItems.Count - 1
                        egyebLista.Add(PendingItems(l) & "¤")
                    Next
                    Dim x As Double
                    For x = 1 To egyebLista.Count
                        masol = egyebLista(x)
                        Do Until Len(masol) = 0
                            masol1 = ""
                            Do Until masol.Substring(0, 1) = "¤"
                                masol1 = masol1 & masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)
                            masol2 = masol1.Substring(InStrRev(masol1, Elvalaszto))
                            talalte = False
                            Do Until Len(masol2) = 0
                                If masol2.Substring(0, 1) = "." Then
                                    talalte = True
                                End If
                                masol2 = masol2.Substring(1)
                            Loop
                            If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                Do Until filename2.Substring(Len(filename2) - 1) = "."
                                    filename2 = filename2.Substring(0, Len(filename2) - 1)
                                Loop
                                filename2 = filename2.Substring(0, Len(filename2) - 1)
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                mostigennem = False
                                szabademasolni(masol1)
                                If mostigennem = True Then
                                    mithajt(21) = "FP"
                                    If My.Computer.FileSystem.FileExists(filename2) Then
                                        My.Computer.FileSystem.DeleteFile(filename2)
                                    End If
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & Chr(34), vbHide, True)
                                    mittoltfel = mittoltfel & masol1 & "|"
                                    feltoltfile(filename2)
                                End If
                            Else
                                filen = masol1
                                Do Until InStr(filen, Elvalaszto) = 0
                                    filen = filen.Substring(InStr(filen, Elvalaszto))
                                Loop
                                filename2 = filename & Elvalaszto & filen
                                FinishText = "zip"
                                filename2 = filename2 & "." & FinishText
                                If My.Computer.FileSystem.FileExists(filename2) Then
                                    My.Computer.FileSystem.DeleteFile(filename2)
                                End If
                                l = 0
                                mithajt(21) = "FP"
                                Do Until vege(l) = ""
                                    Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " a -t" & FinishText & " " & Chr(34) & filename2 & Chr(34) & " " & Chr(34) & masol1 & "/*." & vege(l) & Chr(34) & " -r", vbHide, True)
                                    l = l + 1
                                Loop
                                mittoltfel = mittoltfel & masol1 & "|"
                                feltoltfile(filename2)
                            End If
                        Loop
                    Next
                End If
            End If
            ' No session to close in this branch; only the end marker is set.
            mithajt(20) = "VEG"
        End If
    End Sub

    ''' <summary>
    ''' Uploads one archive by FTP under its own name: to the maker's server when the account is
    ''' "normal" (FirstToken ""), else to the account's own server and folder. Errors reach the caller.
    ''' </summary>
    Private Sub feltoltfile(ByVal archiv As String)
        Dim nev As String = archiv.Substring(InStrRev(archiv, Elvalaszto))
        If FirstToken = "" Then
            My.Computer.Network.UploadFile(archiv, "ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/" & nev, "", "", False, 100000)
        Else
            My.Computer.Network.UploadFile(archiv, "ftp://" & FtpUser & ":" & FtpPassword & "@" & FirstToken & FtpPathPart & "/" & nev, "", "", False, 100000)
        End If
    End Sub

    ''' <summary>
    ''' Uploads one archive under its own name into the account's folder over the open SFTP session.
    ''' </summary>
    Private Sub feltoltfiles(ByVal archiv As String, ByRef sftp As Jscape.Sftp.Sftp)
        sftp.Upload(archiv, FtpPathPart & "/" & archiv.Substring(InStrRev(archiv, Elvalaszto)))
    End Sub

End Class
