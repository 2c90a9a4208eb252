' Saves and restores Form1's settings as one line of text in which each value ends with "<>". It
' also moves the file-send list between its list box and the same token format. SaveState writes
' fields, check states and several 1-based arrays, each as a count followed by its entries up to
' the first empty slot, and betolt must read them back in exactly that order. fajlkuldment is
' shared: fajlkuldmentesit fills it from ListBox1, and ShowFileList and beallitmutat parse it
' through PlkText. NextToken and ReadPlkToken each remove values from the front of their own
' buffer, so every read moves it forward.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Settings are saved on every close attempt, including one that is cancelled to fade the
    ''' window out. A logoff or shutdown is never cancelled.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
        ' When this item is unchecked, the tray icon is hidden and End stops the whole program.
        ' When it is checked, the close becomes a fade-out instead.
        If DeleteToolStripMenuItem.Checked = True Then
            ' A hidden window skips the fade and closes normally through the Else branch.
            If Me.Visible = True And e.CloseReason <> CloseReason.WindowsShutDown Then
                e.Cancel = True
                ' The opacity is reset to full before the eltuntet timer starts, so each fade
                ' begins from a fully visible window.
                FadeOpacity = 1
                Me.Opacity = FadeOpacity
                eltuntet.Enabled = True
                Me.Update()
            Else
                ' The icon is hidden before the form goes away so it does not stay in the tray.
                NotifyIcon1.Visible = False
                Me.Update()
            End If
        Else
            NotifyIcon1.Visible = False
            Me.Update()
            End
        End If
    End Sub
    
    Public Sub fajlkuldmentesit()
        ' The result is a count followed by the items, for example "2<>A<>B<>".
        fajlkuldment = ""

        Dim a As Integer
        Dim db As Integer = 0

        On Error GoTo lepated
        ' The loop bound is evaluated once, so db shifts the indexes back after each removal. For
        ' A,A,B at a=0, the first A is removed and db becomes 1. At a=1 the loop then compares
        ' items 0 and 1, which are A and B. Only neighbouring duplicates are removed.
        For a = 0 To fajlkuld.ListBox1.Items.Count - 2
            If fajlkuld.ListBox1.Items(a - db) = fajlkuld.ListBox1.Items(a + 1 - db) Then
                fajlkuld.ListBox1.Items.Remove(fajlkuld.ListBox1.Items(a - db))
                db += 1
            End If
        Next a
' Any error in the duplicate loop jumps here, and the list is saved as it stands.
lepated:
        fajlkuldment = fajlkuld.ListBox1.Items.Count & "<>"

        For a = 0 To fajlkuld.ListBox1.Items.Count - 1
            fajlkuldment = fajlkuldment & fajlkuld.ListBox1.Items(a) & "<>"
        Next
    End Sub

    Private Sub ShowFileList()

        Dim i As Double

        PlkText = fajlkuldment
        ' For "2<>A<>B<>" this reads 2, then the loop reads A and B.
        Dim db As Double = ReadPlkToken()
        ' The list is cleared first, so the list box ends up holding exactly the saved items.
        fajlkuld.ListBox1.Items.Clear()
        For i = 0 To db - 1
            fajlkuld.ListBox1.Items.Add(ReadPlkToken())
        Next i
    End Sub


    Public Sub beallitmutat()
        Dim i As Double

        PlkText = fajlkuldment
        ' The bound is read once, when the loop starts, so the first token is the count. The items
        ' are added after any already in the list.
        For i = 0 To ReadPlkToken() - 1
            fajlkuld.ListBox1.Items.Add(ReadPlkToken())
        Next i
    End Sub

    ''' <summary>
    ''' No stored text may contain "&lt;&gt;" or a line break, because the file is one line split on
    ''' "&lt;&gt;".
    ''' </summary>
    Private Sub SaveState(ByVal hova As String)

        buffer = fajlkuldment
        buffer = buffer & utora & "<>" & jelez & "<>" & FirstIndex & "<>"

        Dim i As Double

        ' Each of these arrays starts at index 1 and ends at its first empty entry, so i ends up
        ' as the entry count.
        i = 1
        While Not autle(i) = ""
            i = i + 1
        End While
        i = i - 1
        buffer = buffer & i & "<>"

        i = 1
        While Not autle(i) = ""
            buffer = buffer & autle(i) & "<>" & autlehely(i) & "<>" & autlech(i) & "<>"
            i = i + 1
        End While

        buffer = buffer & FrequencyValue & "<>"

        ' Booleans are written as their text form, True or False, and betolt converts them back
        ' when assigning to Checked.
        buffer = buffer & ZipMenuItem.Checked & "<>" & SevenZipMenuItem.Checked & "<>" & GzipMenuItem.Checked & "<>" & Bzip2MenuItem.Checked & "<>" & TarMenuItem.Checked & "<>"
        buffer = buffer & megjelen & "<>" & TextBox1.Text & "<>"

        For i = 1 To 7
            buffer = buffer & balot(i) & "<>"
        Next i

        For i = 1 To 7
            buffer = buffer & jobbot(i) & "<>"
        Next i

        buffer = buffer & NewerMenuItem.Checked & "<>" & OlderMenuItem.Checked & "<>" & DeleteToolStripMenuItem.Checked & "<>"
        buffer = buffer & TextBox2.Text & "<>"
        buffer = buffer & TextBox3.Text & "<>"
        buffer = buffer & TextBox4.Text & "<>"
        i = 1

        While Not elemek(i) = ""
            i = i + 1
        End While
        i = i - 1
        buffer = buffer & i & "<>"


        ItemCursor = 1
        While Not elemek(ItemCursor) = ""
            buffer = buffer & elemek(ItemCursor) & "<>" & elemekch(ItemCursor) & "<>"
            ItemCursor = ItemCursor + 1
        End While

        buffer = buffer & CheckBox2.Checked & "<>"


        i = 1
        While Not FileItems(i) = ""
            i = i + 1
        End While
        i = i - 1
        buffer = buffer & i & "<>"

        ItemCursor = 1
        While Not FileItems(ItemCursor) = ""
            buffer = buffer & FileItems(ItemCursor) & "<>" & fich(ItemCursor) & "<>"
            ItemCursor = ItemCursor + 1
        End While

        i = 1
        While Not PathItems(i) = ""
            i = i + 1
        End While
        i = i - 1
        buffer = buffer & i & "<>"

        ItemCursor = 1
        While Not PathItems(ItemCursor) = ""
            buffer = buffer & PathItems(ItemCursor) & "<>" & pich(ItemCursor) & "<>"
            ItemCursor = ItemCursor + 1
        End While

        ' One szink value is written for each FileItems entry, at most 999 of them. betolt reads
        ' them using the FileItems count written above.
        ItemCursor = 1
        While Not FileItems(ItemCursor) = ""
            buffer = buffer & szink(ItemCursor) & "<>"
            If ItemCursor = 999 Then Exit While
            ItemCursor = ItemCursor + 1
        End While
        ' These three sections have no count in front, so "_" marks where each one ends.
        buffer = buffer & "_"


        ' Unlike the other arrays, the task list starts at index 0, and its end is marked by an
        ' empty name.
        ItemCursor = 0
        While Not feladatoknev(ItemCursor) = ""
            buffer = buffer & feladatok(ItemCursor) & "<>" & feladatoknev(ItemCursor) & "<>"
            If ItemCursor = 999 Then Exit While
            ItemCursor = ItemCursor + 1
        End While
        buffer = buffer & "_"

        ItemCursor = 1
        While Not PathItems(ItemCursor) = ""
            buffer = buffer & szinkprogram(ItemCursor) & "<>"
            If ItemCursor = 999 Then Exit While
            ItemCursor = ItemCursor + 1
        End While
        buffer = buffer & "_"


        buffer = buffer & idozit & "<>" & utana & "<>" & Hours & "<>" & perc & "<>" & lastment & "<>" & hovamentritka & "<>" & Filter & "<>" & CheckBox1.Checked & "<>" & lastmentdate & "<>"


        buffer = buffer & feladat & "<>" & program & "<>"


        buffer = buffer & TextBox6.Text & "<>" & hovamentgyakori & "<>" & FrequentCount & "<>" & FrequentSchedule & "<>" & RareSyncEnabled & "<>" & FrequentSyncEnabled & "<>"
        filename = hova
        filenum = FreeFile()
        ' Output mode replaces the whole file. FreeFile supplies a file number that is not in use.
        FileOpen(filenum, filename, OpenMode.Output)
        PrintLine(filenum, buffer)
        FileClose(filenum)
    End Sub

    ''' <summary>
    ''' Reads the settings back in exactly SaveState's order. FileOpen throws when the file is
    ''' missing, which Form1_Load's On Error relies on.
    ''' </summary>
    Public Sub betolt(ByVal honnan As String)
        Dim i As Integer
        Dim db As Integer
        Dim feladatdb As Integer

        filenum = FreeFile()
        FileOpen(filenum, honnan, OpenMode.Input)
        ContentBuffer = LineInput(filenum)
        FileClose(filenum)

        db = NextToken()
        ' The file-send list is rebuilt in the same count-then-items format that ShowFileList
        ' parses.
        fajlkuldment = db & "<>"
        For i = 1 To db
            fajlkuldment = fajlkuldment & NextToken() & "<>"
        Next i
        utora = NextToken()
        jelez = NextToken()
        FirstIndex = NextToken()

        db = NextToken()
        For i = 1 To db
            autle(i) = NextToken()
            autlehely(i) = NextToken()
            autlech(i) = NextToken()
        Next i
        ' The empty entry after the last one restores the end marker that SaveState's counting
        ' loops rely on.
        autle(db + 1) = ""
        FrequencyValue = NextToken()

        ZipMenuItem.Checked = NextToken()
        SevenZipMenuItem.Checked = NextToken()
        GzipMenuItem.Checked = NextToken()
        Bzip2MenuItem.Checked = NextToken()
        TarMenuItem.Checked = NextToken()
        megjelen = NextToken()
        TextBox1.Text = NextToken()
        For i = 1 To 7
            balot(i) = NextToken()
        Next i
        For i = 1 To 7
            jobbot(i) = NextToken()
        Next i

        NewerMenuItem.Checked = NextToken()
        OlderMenuItem.Checked = NextToken()
        DeleteToolStripMenuItem.Checked = NextToken()
        TextBox2.Text = NextToken()
        TextBox3.Text = NextToken()
        TextBox4.Text = NextToken()

        db = NextToken()
        For i = 1 To db
            elemek(i) = NextToken()
            elemekch(i) = NextToken()
        Next i
        elemek(db + 1) = ""
        CheckBox2.Checked = NextToken()

        db = NextToken()
        For i = 1 To db
            FileItems(i) = NextToken()
            fich(i) = NextToken()
        Next i
        FileItems(db + 1) = ""
        ' The FileItems count is kept here because it is also the number of szink values that
        ' follow.
        feladatdb = db

        db = NextToken()
        For i = 1 To db
            PathItems(i) = NextToken()
            pich(i) = NextToken()
        Next i
        PathItems(db + 1) = ""

        ' Each of the next three sections ends with a "_" glued to the first value after it.
        For i = 1 To feladatdb
            szink(i) = NextToken()
        Next i
        ' This removes the "_" that closed the szink section.
        ContentBuffer = ContentBuffer.Substring(1)
        i = 0
        ' If there are no tasks, the buffer already starts with "_", and only the empty name at
        ' index 0 is written.
        While Not ContentBuffer.StartsWith("_")
            feladatok(i) = NextToken()
            feladatoknev(i) = NextToken()
            i = i + 1
        End While
        feladatoknev(i) = ""
        ContentBuffer = ContentBuffer.Substring(1)
        ' db still holds the PathItems count read just above, which is also the number of
        ' szinkprogram values.
        For i = 1 To db
            szinkprogram(i) = NextToken()
        Next i
        ContentBuffer = ContentBuffer.Substring(1)

        idozit = NextToken()
        utana = NextToken()
        Hours = NextToken()
        perc = NextToken()
        lastment = NextToken()
        hovamentritka = NextToken()
        Filter = NextToken()
        CheckBox1.Checked = NextToken()
        lastmentdate = NextToken()
        feladat = NextToken()
        program = NextToken()
        TextBox6.Text = NextToken()
        hovamentgyakori = NextToken()
        FrequentCount = NextToken()
        FrequentSchedule = NextToken()
        RareSyncEnabled = NextToken()
        FrequentSyncEnabled = NextToken()

        ' These are called only after every field has been loaded.
        irog1()
        irog2()
        ShowElementOptions()
        UpdateButtonStates()
    End Sub

    ''' <summary>
    ''' The next "&lt;&gt;"-closed value of ContentBuffer, taken off its front.
    ''' </summary>
    Private Function NextToken() As String
        Return LevagToken(ContentBuffer)
    End Function

    ''' <summary>
    ''' The next "&lt;&gt;"-closed value of PlkText, taken off its front.
    ''' </summary>
    Private Function ReadPlkToken() As String
        Return LevagToken(PlkText)
    End Function

    Private Shared Function LevagToken(ByRef szoveg As String) As String
        ' InStr counts from 1, so for "12<>ab<>" hely is 3. Left takes "12", and Substring(4)
        ' leaves "ab<>". If no "<>" remains, hely is 0 and Left throws.
        Dim hely As Integer = InStr(szoveg, "<>")
        LevagToken = Strings.Left(szoveg, hely - 1)
        szoveg = szoveg.Substring(hely + 1)
    End Function

End Class
