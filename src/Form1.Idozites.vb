Imports System.Net.Sockets
Imports System.Net.Mail
Imports Microsoft.Win32
Imports Jscape.Ssh
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the frequent backup when the current hour is at least FrequentCount hours past utora,
    ''' the hour of the last run, or has fallen below it. The hour is cut from the clock's text.
    ''' InStr is 1-based, so Substring(InStr(ma, " ")) keeps everything after the first space, and
    ''' the second cut keeps what comes before the first colon. Example: with utora 9 and
    ''' FrequentCount 2, hour 10 does nothing, while hour 11 runs and sets utora to 11. With utora
    ''' 23, hour 0 is below it and also runs.
    ''' </summary>
    Private Sub UpdateCurrentHour()
        Dim ma As String
        ma = My.Computer.Clock.LocalTime
        ma = ma.Substring(InStr(ma, " "))
        ma = ma.Substring(0, InStr(ma, ":") - 1)
        Dim ma2 As Integer
        ma2 = ma
        If ma2 >= utora + FrequentCount Or ma2 < utora Then
            utora = ma2
            idozmasol(hovamentgyakori)
        End If
    End Sub
    ''' <summary>
    ''' Starts the daily or weekly backup once, at the minute given by Hours and perc. Every value
    ''' is read from the clock's text rather than from Date fields, so the checks depend on how the
    ''' current culture formats the date and time.
    ''' </summary>
    Private Sub CheckScheduledTime()
        Dim ev, hon, nap As String
        ' A weekly schedule runs only on its own weekday (the day names ellenoriz maps).
        If idozit <> "Naponta" And Array.IndexOf(New String() {"Vasárnaponként", "Hétfőnként", "Keddenként", "Szerdánként", "Csütörtökönként", "Péntekenként", "Szombatonként"}, idozit) <> My.Computer.Clock.LocalTime.DayOfWeek Then Exit Sub
        ' hon becomes the text between the second and third dot of the clock string. It is
        ' compared with lastment, so a second match within the same value of that field does
        ' nothing. Each Do loop reads one character at a time and throws in Substring if the
        ' string runs out before the expected dot.
        ev = My.Computer.Clock.LocalTime
        Do Until ev.Substring(0, 1) = "."
            ev = ev.Substring(1)
        Loop
        ev = ev.Substring(1)
        Do Until ev.Substring(0, 1) = "."
            ev = ev.Substring(1)
        Loop
        ev = ev.Substring(1)
        hon = ""
        Do Until ev.Substring(0, 1) = "."
            hon &= ev.Substring(0, 1)
            ev = ev.Substring(1)
        Loop
        ev = ev.Substring(1)

        If Not lastment = hon Then
            ev = My.Computer.Clock.LocalTime
            ' nap first holds the text after the first space up to the first colon, which is the
            ' hour. After the second cut it holds the minutes.
            Do Until ev.Substring(0, 1) = " "
                ev = ev.Substring(1)
            Loop
            ev = ev.Substring(1)
            nap = ""
            Do Until ev.Substring(0, 1) = ":"
                nap &= ev.Substring(0, 1)
                ev = ev.Substring(1)
            Loop
            ev = ev.Substring(1)

            ' Hours and perc are compared as text, so they must be written exactly as the clock
            ' string writes them; for example, "9" and "09" do not match.
            If nap = Hours Then

                nap = ""
                Do Until ev.Substring(0, 1) = ":"
                    nap &= ev.Substring(0, 1)
                    ev = ev.Substring(1)
                Loop
                ev = ev.Substring(1)

                If nap = perc Then
                    ' lastment is set before the copy starts, so later calls within the same
                    ' minute skip the backup.
                    ev = My.Computer.Clock.LocalTime
                    Do Until ev.Substring(0, 1) = "."
                        ev = ev.Substring(1)
                    Loop
                    ev = ev.Substring(1)
                    Do Until ev.Substring(0, 1) = "."
                        ev = ev.Substring(1)
                    Loop
                    ev = ev.Substring(1)
                    hon = ""
                    Do Until ev.Substring(0, 1) = "."
                        hon &= ev.Substring(0, 1)
                        ev = ev.Substring(1)
                    Loop
                    ev = ev.Substring(1)
                    lastment = hon
                    lastmentdate = My.Computer.Clock.LocalTime
                    ' Dropping the last three characters removes the ":ss" seconds. For example, a
                    ' time ending "14:05:37" is stored as ending "14:05".
                    lastmentdate = lastmentdate.Substring(0, Len(lastmentdate) - 3)
                    idozmasol()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The daily and the missed backup copy into hovamentritka, the hourly one into hovamentgyakori.
    ''' </summary>
    Private Sub idozmasol()
        idozmasol(hovamentritka)
    End Sub
    ''' <summary>
    ''' Starts a background copy into hova. mindigUjabbnal is set True here, whereas the FTP menu
    ''' item sets it False before its own worker. eredmeny is reset to 1 for each run.
    ''' RunWorkerAsync throws InvalidOperationException while Worker5 is still busy, so a trigger
    ''' during a long copy raises an error instead of queuing.
    ''' </summary>
    Private Sub idozmasol(ByVal hova As String)
        mindigUjabbnal = True
        eredmeny = 1
        Me.Icon = My.Resources.PD52
        NotifyIcon1.Icon = My.Resources.PD52
        ProgressTimer.Enabled = True
        Worker5.RunWorkerAsync(hova)
    End Sub
    ''' <summary>
    ''' Copies every path in the task list feladat, then every path in the program list program,
    ''' into hovament. If hovament is empty, nothing is copied, but "VEG" is still written and
    ''' WriteOutputFile still runs, so the end marker is set either way.
    ''' </summary>
    Private Sub CopyTaskAndProgramFiles(ByVal hovament As String)
        kiment = ""

        If hovament <> "" Then
            If My.Computer.FileSystem.DirectoryExists(hovament) = False Then
                My.Computer.FileSystem.CreateDirectory(hovament)
            End If

            mithajt(6) = "UPD"
            ElementIndex = 0
            ItemOffset = 0

            ' The extension filter is parsed only when Filter contains a semicolon. The loop ends
            ' only once CurrentLine is empty, so ReadToken must consume it. Each token goes into
            ' the next slot of vege, and ExtensionCount ends up as the number of slots filled. A
            ' first token of "*" sets mindene.
            If InStr(Filter, ";") <> 0 Then
                CurrentLine = Filter
                Do Until CurrentLine = ""
                    vege(ElementIndex + ItemOffset) = ReadToken()
                    ItemOffset += 1
                Loop
            End If
            ExtensionCount = ElementIndex + ItemOffset

            If vege(0) = "*" Then mindene = True Else mindene = False


            Dim col, col1 As Collection
            Dim maradek, regimasol As String
            Dim k As Double
            col = New Collection
            k = 0

            ' The first pass counts entries. Each entry must end with ";", or the inner loop runs
            ' past the end and Substring throws. Example: "a¤b¤;c¤;" gives k = 2. The second pass
            ' stores the entries without their semicolons in col, which is 1-based, hence the loop
            ' from 1.
            maradek = feladat
            Do Until maradek = ""
                Do Until maradek.Substring(0, 1) = ";"
                    maradek = maradek.Substring(1)
                Loop
                maradek = maradek.Substring(1)
                k += 1
            Loop
            Dim i As Integer
            If k > 0 Then

                maradek = feladat
                Do Until maradek = ""
                    regimasol = ""
                    Do Until maradek.Substring(0, 1) = ";"
                        regimasol &= maradek.Substring(0, 1)
                        maradek = maradek.Substring(1)
                    Loop
                    maradek = maradek.Substring(1)
                    col.Add(regimasol)
                Loop
                For i = 1 To col.Count
                    masol = col(i)
                    Do Until Len(masol) = 0
                        masol1 = ""
                        ' Each entry is a run of paths, each closed by "¤", and masol1 receives
                        ' one path at a time. A path that lacks the closing ¤ makes Substring
                        ' throw.
                        Do Until masol.Substring(0, 1) = "¤"
                            masol1 &= masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        Loop
                        masol = masol.Substring(1)
                        masol2 = masol1
                        ' talalte is True when the path contains a dot anywhere. A dotted path
                        ' that is not an existing directory is copied as a file; every other path,
                        ' including a dotted folder name such as "v1.2", goes to the folder copy.
                        ' Example: "C:/x/a.txt" is copied as a file and "C:/x/docs" as a folder.
                        talalte = False
                        Do Until Len(masol2) = 0
                            If masol2.Substring(0, 1) = "." Then talalte = True
                            masol2 = masol2.Substring(1)
                        Loop
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            masolasKerdesNelkul(masol1, hovament)
                        Else
                            mappamasolIdozitve(masol1, hovament)
                        End If
                    Loop
                Next


            End If
            mithajt(6) = "UPD"

            k = 0

            ' The program list goes through the same count, split and copy steps using col1, so a
            ' change to the parsing of one list has to be made in the other too.
            maradek = program
            Do Until maradek = ""
                Do Until maradek.Substring(0, 1) = ";"
                    maradek = maradek.Substring(1)
                Loop
                maradek = maradek.Substring(1)
                k += 1
            Loop

            col1 = New Collection
            If k > 0 Then

                maradek = program
                Do Until maradek = ""
                    regimasol = ""
                    Do Until maradek.Substring(0, 1) = ";"
                        regimasol &= maradek.Substring(0, 1)
                        maradek = maradek.Substring(1)
                    Loop
                    maradek = maradek.Substring(1)
                    col1.Add(regimasol)
                Loop
                For i = 1 To col1.Count
                    masol = col1(i)
                    Do Until Len(masol) = 0
                        masol1 = ""
                        Do Until masol.Substring(0, 1) = "¤"
                            masol1 &= masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        Loop
                        masol = masol.Substring(1)
                        masol2 = masol1
                        talalte = False
                        Do Until Len(masol2) = 0
                            If masol2.Substring(0, 1) = "." Then talalte = True
                            masol2 = masol2.Substring(1)
                        Loop
                        If talalte = True And Not My.Computer.FileSystem.DirectoryExists(masol1) Then
                            masolasKerdesNelkul(masol1, hovament)
                        Else
                            mappamasolIdozitve(masol1, hovament)
                        End If
                    Loop
                Next


            End If

        End If
        mithajt(0) = "VEG"
        WriteOutputFile()
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Resume Next passes over every failing step, such as deleting a missing shortcut, copying
        ' onto an existing one or a failed download.
        On Error Resume Next
        If CheckBox1.Checked = False Then
            Kill("C:/Documents and Settings/All Users/Start Menu/Programs/Indítópult/Szinkronizalas.lnk")
        Else
            ' Ticking the box copies the local shortcut when it exists. It downloads the shortcut
            ' only when the local copy is missing and the network is available.
            If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/Szinkronizalas.lnk") Then
                My.Computer.FileSystem.CopyFile("C:/Program Files/zenmevex/Szinkronizalas/Szinkronizalas.lnk", "C:/Documents and Settings/All Users/Start Menu/Programs/Indítópult/Szinkronizalas.lnk")
            Else
                If My.Computer.Network.IsAvailable Then
                    letolt("http://downloads.example/Szinkronizalas/Szinkronizalas.lnk", "C:/Documents and Settings/All Users/Start Menu/Programs/Indítópult/Szinkronizalas.lnk")
                Else
                    MsgBox("Ehhez a művelethez internet kapcsolatra van szüksége!", MsgBoxStyle.Critical)
                    ' Setting Checked inside its own CheckedChanged handler raises the event
                    ' again, so the handler re-enters and runs the unticking branch before this
                    ' call continues.
                    CheckBox1.Checked = False
                End If
            End If
        End If
        ' The errors above are skipped, so the tick follows whether the shortcut is there.
        CheckBox1.Checked = My.Computer.FileSystem.FileExists("C:/Documents and Settings/All Users/Start Menu/Programs/Indítópult/Szinkronizalas.lnk")
        ' autostart is set from the final tick, which already reflects whether the shortcut file
        ' exists.
        autostart.Checked = CheckBox1.Checked
    End Sub
    ''' <summary>
    ''' Fills Form9's two lists and shows the form. ListBox1 gets balot(1..5), then, for each ticked
    ''' FileItems entry, the dot-free paths from its szink string, skipping any already listed.
    ''' ListBox2 gets jobbot(1..5). Slot 0 of balot and jobbot is not read, and the FileItems scan
    ''' stops at the first empty name.
    ''' </summary>
    Private Sub szinkron()
        Form9.ListBox1.Items.Clear()
        Form9.ListBox2.Items.Clear()
        Dim hol As Double
        hol = 1
        Do Until hol > 5
            If Not balot(hol) = "" Then Form9.ListBox1.Items.Add(balot(hol))
            If Not jobbot(hol) = "" Then Form9.ListBox2.Items.Add(jobbot(hol))
            hol += 1
        Loop
        hol = 1
        Do Until FileItems(hol) = ""
            If fich(hol) = True Then
                Dim currstring, currstring2 As String
                currstring = szink(hol)
                Do Until Len(currstring) = 0
                    currstring2 = ""
                    Do Until currstring.Substring(0, 1) = "¤"
                        currstring2 &= currstring.Substring(0, 1)
                        currstring = currstring.Substring(1)
                    Loop
                    currstring = currstring.Substring(1)
                    ' Only paths without a dot are added, which is the same dot test the copy code
                    ' uses to tell files from folders. Each path in szink(hol) must end with "¤".
                    If InStr(currstring2, ".") = 0 Then
                        If Not Form9.ListBox1.Items.Contains(currstring2) Then
                            Form9.ListBox1.Items.Add(currstring2)
                        End If
                    End If
                Loop
            End If
            hol += 1
        Loop
        ' Setting SelectedIndex on an empty list throws, so each assignment is guarded by a count
        ' check.
        If Form9.ListBox1.Items.Count > 0 Then Form9.ListBox1.SelectedIndex = 0
        If Form9.ListBox2.Items.Count > 0 Then Form9.ListBox2.SelectedIndex = 0
        Form9.Show()
    End Sub
    ''' <summary>
    ''' Removes neighbouring duplicates from Form9.ListBox1. On the first equal pair it removes the
    ''' later item and then calls itself to rescan from the start, so the recursion depth equals the
    ''' number of removals. Example: [a, a, a, b] becomes [a, a, b], then [a, b], where no pair is
    ''' found. Equal items that are not next to each other stay.
    ''' </summary>
    Private Sub RemoveDuplicateItemsList1()
        Dim hol As Double
        hol = 1
        Dim utolso As Double
        utolso = Form9.ListBox1.Items.Count - 1
        Do Until hol > utolso
            If Form9.ListBox1.Items.Item(hol) = Form9.ListBox1.Items.Item(hol - 1) Then
                Form9.ListBox1.Items.RemoveAt(hol)
                RemoveDuplicateItemsList1()

                Exit Sub
            End If
            hol += 1
        Loop
    End Sub
    ''' <summary>
    ''' Same neighbour removal on ListBox2, so both must be changed together.
    ''' </summary>
    Private Sub RemoveDuplicateItemsList2()
        Dim hol As Double
        hol = 1
        Dim utolso As Double
        utolso = Form9.ListBox2.Items.Count - 1
        Do Until hol > utolso
            If Form9.ListBox2.Items.Item(hol) = Form9.ListBox2.Items.Item(hol - 1) Then
                Form9.ListBox2.Items.RemoveAt(hol)
                RemoveDuplicateItemsList2()

                Exit Sub
            End If
            hol += 1
        Loop
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        szinkron()
    End Sub

    Private Sub MegjelenítésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Show()
    End Sub


    ''' <summary>
    ''' Same exit steps as the other exit item: hide the tray icon, save state, then End, which
    ''' skips the closing events.
    ''' </summary>
    Private Sub KilépésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KilépésToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
        End


    End Sub

    ''' <summary>
    ''' The form is shown with Opacity 0 and the megjelenit timer enabled. This handler never raises
    ''' Opacity itself, so any later change comes from that timer.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        FadeOpacity = 0
        Opacity = FadeOpacity
        megjelenit.Enabled = True
        Me.Update()
        Me.Show()
        Me.Focus()

    End Sub

    ''' <summary>
    ''' Login-dependent items are enabled only when felhasznalonev is not empty. The MouseMove
    ''' handler repeats this, so the state is refreshed whenever the pointer passes over the menu.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeállításokToolStripMenuItem.Click
        autostart.Checked = CheckBox1.Checked

        If Not felhasznalonev = "" Then
            AubejMenuItem.Enabled = True
            Jelmod.Enabled = True
            letoltkapottfile.Enabled = True
        Else
            AubejMenuItem.Enabled = False
            Jelmod.Enabled = False
            letoltkapottfile.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Toggling CheckBox1 raises its CheckedChanged handler, which creates or removes the shortcut
    ''' and sets autostart from the result, so this handler does not set its own tick.
    ''' </summary>
    Private Sub autostart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autostart.Click
        If CheckBox1.Checked = True Then
            CheckBox1.Checked = False

        Else
            CheckBox1.Checked = True
        End If


    End Sub

    Private Sub EltüntetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        If DeleteToolStripMenuItem.Checked = True Then
            DeleteToolStripMenuItem.Checked = False

        Else
            DeleteToolStripMenuItem.Checked = True
        End If


    End Sub

    ''' <summary>
    ''' Resets the program list to four default entries. Slots 0 to 1000 of szinkprogram, PathItems
    ''' and pich are cleared, so each array needs at least 1001 elements.
    ''' </summary>
    Private Sub VisszaállításAlapállapotbaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisszaállításAlapállapotbaToolStripMenuItem.Click
        If MsgBox("Biztos benne, hogy visszaállítja mentéseit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim hol As Integer
            hol = 0
            Do Until hol > 1000
                szinkprogram(hol) = ""
                PathItems(hol) = ""
                pich(hol) = False
                hol += 1
            Loop
            PathItems(1) = "Outlook Express"
            PathItems(2) = "Outlook"
            PathItems(3) = "Mozilla Firefox"
            PathItems(4) = "Internet Explorer"
            Dim hovanevju As String

            hovanevju = My.User.Name

            Do Until hovanevju.Substring(0, 1) = "\"
                hovanevju = hovanevju.Substring(1)
            Loop
            hovanevju = hovanevju.Substring(1)
            ' Each default path ends with "¤", the terminator that the copy and sync code splits
            ' on.
            If PathItems(1) = "Outlook Express" Then szinkprogram(1) = "C:/Documents and Settings/" & hovanevju & "/Local Settings/Application Data/Identities¤"
            If PathItems(2) = "Outlook" Then szinkprogram(2) = "C:/Documents and Settings/" & hovanevju & "/Local Settings/Application Data/Microsoft/Outlook¤"
            If PathItems(3) = "Mozilla Firefox" Then szinkprogram(3) = "C:/Documents and Settings/" & hovanevju & "/Application Data/Mozilla¤"
            If PathItems(4) = "Internet Explorer" Then szinkprogram(4) = "C:/Documents and Settings/" & hovanevju & "/Favorites¤"
            SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
            irog2()
        End If
    End Sub

    Private Sub FűToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FűToolStripMenuItem.Click
        FadeOpacity = 0
        Opacity = FadeOpacity
        megjelenit.Enabled = True
        Me.Update()
        Me.Show()
    End Sub

    Private Sub MódosításokMentéseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MódosításokMentéseToolStripMenuItem.Click
        SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")

    End Sub

    ''' <summary>
    ''' Ticking this item also ticks DeleteToolStripMenuItem, and unticking it clears both, so this
    ''' handler never leaves Delete off while Remove is on.
    ''' </summary>
    Private Sub hi1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click
        If RemoveToolStripMenuItem.Checked = True Then
            RemoveToolStripMenuItem.Checked = False
            DeleteToolStripMenuItem.Checked = False
        Else
            RemoveToolStripMenuItem.Checked = True
            DeleteToolStripMenuItem.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the main settings onto their context-menu counterparts when the menu is clicked.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeállításokToolStripMenuItem1.Click
        ToolStripMenuItem7.Checked = AubejMenuItem.Checked
        RemoveToolStripMenuItem.Checked = DeleteToolStripMenuItem.Checked
        StartToolStripMenuItem.Checked = CheckBox1.Checked
        HcuMenuItem.Checked = NewerMenuItem.Checked
        HcrMenuItem.Checked = OlderMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Same toggle as autostart_Click; the CheckedChanged handler does the actual shortcut work.
    ''' </summary>
    Private Sub aind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem.Click
        If CheckBox1.Checked = True Then
            CheckBox1.Checked = False
        Else
            CheckBox1.Checked = True
        End If
    End Sub

    Private Sub modm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyToolStripMenuItem.Click
        SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
    End Sub

    ''' <summary>
    ''' Repeats the reset handler step for step, so both must be changed together.
    ''' </summary>
    Private Sub val_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidateToolStripMenuItem.Click
        If MsgBox("Biztos benne, hogy visszaállítja mentéseit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim hol As Integer
            hol = 0
            Do Until hol > 1000
                szinkprogram(hol) = ""
                PathItems(hol) = ""
                pich(hol) = False
                hol += 1
            Loop
            PathItems(1) = "Outlook Express"
            PathItems(2) = "Outlook"
            PathItems(3) = "Mozilla Firefox"
            PathItems(4) = "Internet Explorer"
            Dim hovanevju As String

            hovanevju = My.User.Name

            Do Until hovanevju.Substring(0, 1) = "\"
                hovanevju = hovanevju.Substring(1)
            Loop
            hovanevju = hovanevju.Substring(1)
            If PathItems(1) = "Outlook Express" Then szinkprogram(1) = "C:/Documents and Settings/" & hovanevju & "/Local Settings/Application Data/Identities¤"
            If PathItems(2) = "Outlook" Then szinkprogram(2) = "C:/Documents and Settings/" & hovanevju & "/Local Settings/Application Data/Microsoft/Outlook¤"
            If PathItems(3) = "Mozilla Firefox" Then szinkprogram(3) = "C:/Documents and Settings/" & hovanevju & "/Application Data/Mozilla¤"
            If PathItems(4) = "Internet Explorer" Then szinkprogram(4) = "C:/Documents and Settings/" & hovanevju & "/Favorites¤"
            SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
            irog2()
        End If


    End Sub


    ''' <summary>
    ''' Repeats the Click handler's sync on hover, but leaves ToolStripMenuItem7 alone; only the
    ''' Click handler copies AubejMenuItem to it.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BeállításokToolStripMenuItem1.MouseMove
        RemoveToolStripMenuItem.Checked = DeleteToolStripMenuItem.Checked
        StartToolStripMenuItem.Checked = CheckBox1.Checked

        HcuMenuItem.Checked = NewerMenuItem.Checked
        HcrMenuItem.Checked = OlderMenuItem.Checked
    End Sub

    Private Sub BeállításokToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BeállításokToolStripMenuItem.MouseMove
        autostart.Checked = CheckBox1.Checked

        If Not felhasznalonev = "" Then
            AubejMenuItem.Enabled = True
            Jelmod.Enabled = True
            letoltkapottfile.Enabled = True
        Else
            AubejMenuItem.Enabled = False
            Jelmod.Enabled = False
            letoltkapottfile.Enabled = False
        End If
    End Sub

    Private Sub SzinkronizálásToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SzinkronizálásToolStripMenuItem1.Click
        szinkron()
    End Sub

    Private Sub MásolásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MásolásToolStripMenuItem.Click
        Button4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs ProcessWorker with mindigUjabbnal set False. almappa takes TextBox6's text, which is ""
    ''' when the box is empty. Menus, group boxes, Timer2 and the context menu are disabled before
    ''' the worker starts, and this handler does not enable them again.
    ''' </summary>
    Private Sub FTPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTPToolStripMenuItem.Click
        mindigUjabbnal = False
        If Not TextBox6.Text = "" Then
            almappa = TextBox6.Text
        Else
            almappa = ""
        End If

        MenuStrip1.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        GroupBox5.Enabled = False

        Timer2.Enabled = False
        ContextMenuStrip1.Enabled = False
        Me.Icon = My.Resources.PD52
        NotifyIcon1.Icon = My.Resources.PD52
        Me.Update()
        Panel5.Visible = True
        ProgressTimer.Enabled = True
        ProcessWorker.RunWorkerAsync()

    End Sub

    Private Sub IdőzítésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IdőzítésToolStripMenuItem.Click
        Button12_Click(sender, e)

    End Sub

    ''' <summary>
    ''' The context items copy the Enabled state of the matching buttons, so the button logic in the
    ''' filter-adding handler decides both. The SFTP item follows Button7, as the FTP item does.
    ''' showftp needs all three FTP text boxes filled but, unlike Button7, no network check. The
    ''' received-files item needs both a login and a network connection.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SzinkronizálásToolStripMenuItem.Click
        SzinkronizálásToolStripMenuItem1.Enabled = Button13.Enabled
        MásolásToolStripMenuItem.Enabled = Button4.Enabled
        FTPToolStripMenuItem.Enabled = Button7.Enabled
        SFTPMentésToolStripMenuItem.Enabled = Button7.Enabled
        IdőzítésToolStripMenuItem.Enabled = Button12.Enabled
        BecsomagolásToolStripMenuItem1.Enabled = Button3.Enabled

        If Not TextBox2.Text = "" And Not TextBox3.Text = "" And Not TextBox4.Text = "" Then
            showftp.Enabled = True
        Else
            showftp.Enabled = False
        End If

        If Not felhasznalonev = "" Then
            If My.Computer.Network.IsAvailable Then
                KapottFájlokKereséseToolStripMenuItem.Enabled = True
            Else
                KapottFájlokKereséseToolStripMenuItem.Enabled = False

            End If
        Else
            KapottFájlokKereséseToolStripMenuItem.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Repeats the Click handler's sync on hover, so the items are current before any of them is
    ''' chosen.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SzinkronizálásToolStripMenuItem.MouseMove
        SzinkronizálásToolStripMenuItem1.Enabled = Button13.Enabled
        MásolásToolStripMenuItem.Enabled = Button4.Enabled
        FTPToolStripMenuItem.Enabled = Button7.Enabled
        SFTPMentésToolStripMenuItem.Enabled = Button7.Enabled
        IdőzítésToolStripMenuItem.Enabled = Button12.Enabled
        BecsomagolásToolStripMenuItem1.Enabled = Button3.Enabled

        If Not TextBox2.Text = "" And Not TextBox3.Text = "" And Not TextBox4.Text = "" Then
            showftp.Enabled = True
        Else
            showftp.Enabled = False
        End If

        If Not felhasznalonev = "" Then
            If My.Computer.Network.IsAvailable Then
                KapottFájlokKereséseToolStripMenuItem.Enabled = True
            Else
                KapottFájlokKereséseToolStripMenuItem.Enabled = False

            End If
        Else
            KapottFájlokKereséseToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Setting AddToList True makes the shared Panel6 add its confirmed entry to FileItems; the
    ''' program-adding item sets it False instead.
    ''' </summary>
    Private Sub HozzáadásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HozzáadásToolStripMenuItem.Click, Button1.Click
        AddToList = True
        TextBox5.Text = ""
        Panel6.Visible = True
        TextBox5.Focus()
    End Sub

    ''' <summary>
    ''' Keeps this menu item's Enabled in step with Button1, because both run the same adding
    ''' handler.
    ''' </summary>
    Private Sub FájlokToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FájlokToolStripMenuItem.Click
        HozzáadásToolStripMenuItem.Enabled = Button1.Enabled
    End Sub

End Class
