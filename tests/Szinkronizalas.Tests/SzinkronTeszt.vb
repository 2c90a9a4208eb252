Imports System.Reflection

''' <summary>The three lists, copying into a folder in the four modes, and Form5.</summary>
Public Class SzinkronTeszt
    ''' <summary>
    ''' Both roots sit under Mappa: each test builds its source tree under forras and copies into
    ''' cel, or into cel followed by the text of the mode's two flags.
    ''' </summary>
    Private ReadOnly forras As String = Path.Combine(Mappa, "forras")
    Private ReadOnly cel As String = Path.Combine(Mappa, "cel")

    ''' <summary>A file and a folder with a subfolder to copy.</summary>
    Private Sub Forrasfa()
        ' One CreateDirectory call makes both mappa and mappa/al, so the writes below never meet a
        ' missing folder. The mix of txt, pdf, doc and exe lets the filter test tell which
        ' extensions pass.
        Directory.CreateDirectory(forras & "/mappa/al")
        File.WriteAllText(forras & "/egy.txt", "egy")
        File.WriteAllText(forras & "/mappa/ketto.pdf", "ketto")
        File.WriteAllText(forras & "/mappa/al/harom.doc", "harom")
        File.WriteAllText(forras & "/mappa/al/negy.exe", "negy")
    End Sub

    ''' <summary>Button4, with the folder dialog answered by hova, until the window unlocks.</summary>
    Private Sub Masol(ByVal f As Szinkronizalas.Form1, ByVal hova As String)
        ' Created first, so the path handed to the folder dialog already exists.
        Directory.CreateDirectory(hova)
        ' The callback fills SelectedPath before answering OK, so the form reads hova as the
        ' chosen folder.
        Ablakra(Tipusu("CommonDialog"), Sub(ablak)
                                            f.FolderBrowserDialog1.SelectedPath = hova
                                            ablak.DialogResult = DialogResult.OK
                                        End Sub)
        f.Button4.PerformClick()
        ' Both conditions must hold together: GroupBox1 enabled again and Panel5 hidden.
        Assert.True(Var(Function() f.GroupBox1.Enabled AndAlso Not f.Panel5.Visible))
    End Sub

    ''' <summary>
    ''' Raises a control's event by calling its non-public On... method through reflection, as if
    ''' the user had acted.
    ''' </summary>
    Private Shared Sub Esemeny(ByVal vezerlo As Control, ByVal nev As String, ByVal e As EventArgs)
        ' If no method has that name, GetMethod returns Nothing and the Invoke call throws a
        ' NullReferenceException, so a misspelt name fails the test.
        vezerlo.GetType().GetMethod(nev, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(vezerlo, {e})
    End Sub

    <Fact>
    Public Sub MindANegyModATeljesFatMasolja()
        Futtat(Sub()
                   Forrasfa()
                   File.WriteAllText(forras & "/ot.txt", "ot")
                   Directory.CreateDirectory(forras & "/v1.2")
                   File.WriteAllText(forras & "/v1.2/hat.txt", "hat")
                   ' The second task has fewer entries than the first: the task bar must not run past its end.
                   ' A folder with a dot in its name is copied as a folder.
                   Dim f = Ablak({}, {"Két elem|True|" & forras & "/egy.txt¤" & forras & "/mappa¤" & forras & "/v1.2¤", "Fájl|True|" & forras & "/ot.txt¤"})
                   ' Set once before the loop, so all four runs share it.
                   f.CheckBox2.Checked = False
                   ' The first item drives NewerMenuItem and the second OlderMenuItem, and all
                   ' four true/false pairs are run.
                   For Each mod_ In {(True, False), (False, True), (True, True), (False, False)}
                       f.NewerMenuItem.Checked = mod_.Item1
                       f.OlderMenuItem.Checked = mod_.Item2
                       ' Concatenating Booleans appends their text. For example, cel & True &
                       ' False ends in celTrueFalse, so each mode writes to a fresh folder and
                       ' files from an earlier run cannot satisfy these asserts.
                       Dim hova = cel & mod_.Item1 & mod_.Item2
                       Masol(f, hova)
                       ' The checks cover a top-level file, files one and two levels down in
                       ' mappa, the second task's file and the content of the dotted folder.
                       Assert.Equal("egy", File.ReadAllText(hova & "/egy.txt"))
                       Assert.Equal("ketto", File.ReadAllText(hova & "/mappa/ketto.pdf"))
                       Assert.Equal("harom", File.ReadAllText(hova & "/mappa/al/harom.doc"))
                       Assert.Equal("ot", File.ReadAllText(hova & "/ot.txt"))
                       Assert.Equal("hat", File.ReadAllText(hova & "/v1.2/hat.txt"))
                       ' files.txt is read from a fixed absolute path. Each Contains check
                       ' includes the trailing '|', so a longer path sharing the same prefix would
                       ' not match.
                       Dim lista = File.ReadAllText("C:/Program Files/zenmevex/files.txt")
                       Assert.Contains(hova & "/egy.txt|", lista)
                       Assert.Contains(hova & "/mappa/al/harom.doc|", lista)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ASzurokCsakAJeloltVegzoduseketEngedikAt()
        Futtat(Sub()
                   Forrasfa()
                   File.WriteAllText(forras & "/ot.exe", "ot")
                   ' More than 1001 subfolders: every one is scanned.
                   For i = 1 To 1002
                       Directory.CreateDirectory(forras & "/mappa/sok/" & i)
                       File.WriteAllText(forras & "/mappa/sok/" & i & "/x.txt", "x")
                   Next
                   ' "*.doc" three times in a row: the folder's files are each taken once.
                   Dim f = Ablak({"*.txt|True", "*.doc|True", "*.doc|True", "*.doc;*.pdf;|True", "*.exe|False"}, {"Mappa|True|" & forras & "/mappa¤", "Fájl|True|" & forras & "/egy.txt¤" & forras & "/ot.exe¤"})
                   For Each mod_ In {(True, False), (False, True), (True, True), (False, False)}
                       f.NewerMenuItem.Checked = mod_.Item1
                       f.OlderMenuItem.Checked = mod_.Item2
                       Dim hova = cel & mod_.Item1 & mod_.Item2
                       Masol(f, hova)
                       Assert.True(File.Exists(hova & "/egy.txt"))
                       Assert.True(File.Exists(hova & "/mappa/ketto.pdf"))
                       Assert.True(File.Exists(hova & "/mappa/al/harom.doc"))
                       Assert.False(File.Exists(hova & "/mappa/al/negy.exe"))
                       Assert.False(File.Exists(hova & "/ot.exe"))
                       Assert.Equal(1004, f.ProgressBar2.Maximum)
                       ' Exactly 1002 files under sok, one per numbered folder, so no folder past
                       ' the 1001st is skipped.
                       Assert.Equal(1002, Directory.GetFiles(hova & "/mappa/sok", "*", SearchOption.AllDirectories).Length)
                       ' files.txt lists each copied file once.
                       Dim lista = File.ReadAllText("C:/Program Files/zenmevex/files.txt")
                       ' Splitting on '|' and counting exact matches pins the entry to this run's
                       ' egy.txt path alone.
                       Assert.Equal(1, lista.Split("|"c).Count(Function(x) x = hova & "/egy.txt"))
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Each ticked program save adds one reset of the task bar to mithajt(4). The test pumps no
    ''' messages until the copy ends, so the bar's timer takes none of them away meanwhile.
    ''' </summary>
    <Fact>
    Public Sub AProgrammentesekEgyszerNullazzakASavot()
        Futtat(Sub()
                   ' The single task is unticked and all three program entries are ticked, so only
                   ' the program saves touch mithajt(4).
                   Dim f = Ablak({}, {"Munka|False|/tmp/a.txt¤"}, {"P1|True|/nincs/a.txt¤", "P2|True|/nincs/b.txt¤", "P3|True|/nincs/c.txt¤"})
                   f.CheckBox2.Checked = False
                   f.OlderMenuItem.Checked = False
                   Ablakra(Tipusu("CommonDialog"), Sub(ablak)
                                                       f.FolderBrowserDialog1.SelectedPath = Mappa
                                                       ablak.DialogResult = DialogResult.OK
                                                   End Sub)
                   f.Button4.PerformClick()
                   ' mithajt is a private String array field read through reflection. The
                   ' reference is taken once and its elements are re-read in each pass of the
                   ' loop.
                   Dim mithajt = DirectCast(GetType(Szinkronizalas.Form1).GetField("mithajt", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), String())
                   ' Polls every 10 ms for at most 20 seconds. On timeout the loop just ends, and
                   ' the asserts below report whatever state was reached.
                   Dim vege = DateTime.Now.AddSeconds(20)
                   While mithajt(0) <> "VEG" AndAlso DateTime.Now < vege
                       Threading.Thread.Sleep(10)
                   End While
                   ' Three ticked programs give three PVA0 pieces, joined with no separator.
                   Assert.Equal("PVA0PVA0PVA0", mithajt(4))
                   Assert.True(Var(Function() f.GroupBox1.Enabled))
               End Sub)
    End Sub

    <Fact>
    Public Sub Form5KerdeziMitTegyenAzUjabbCelfajllal()
        Futtat(Sub()
                   Forrasfa()
                   File.WriteAllText(forras & "/ket.txt", "ket")
                   Dim f = Ablak({}, {"Fájlok|True|" & forras & "/egy.txt¤" & forras & "/ket.txt¤" & forras & "/mappa¤"})
                   f.CheckBox2.Checked = False
                   f.OlderMenuItem.Checked = False
                   Masol(f, cel)
                   ' Each target is rewritten and dated an hour ahead, so it is newer than its
                   ' source: two top-level files and one inside mappa.
                   For Each nev In {"/egy.txt", "/ket.txt", "/mappa/ketto.pdf"}
                       File.WriteAllText(cel & nev, "uj")
                       File.SetLastWriteTime(cel & nev, DateTime.Now.AddHours(1))
                   Next
                   ' The first question is answered "copy the target back" with "do not ask again":
                   ' the second file gets the same answer without a question.
                   Dim kerdes = ""
                   ' The callback records the question text, then ticks CheckBox1 and clicks
                   ' Button2. The asserts below show that Button2 copies the target back onto the
                   ' source.
                   Ablakra(Tipusu("Form5"), Sub(ablak)
                                                Dim k = DirectCast(ablak, Szinkronizalas.Form5)
                                                kerdes = k.Label1.Text
                                                k.CheckBox1.Checked = True
                                                k.Button2.PerformClick()
                                            End Sub)
                   Masol(f, cel)
                   Assert.Contains("újabb", kerdes)
                   ' All three sources now hold uj, including the file inside mappa, so the single
                   ' answer also covered the later files.
                   Assert.Equal("uj", File.ReadAllText(forras & "/egy.txt"))
                   Assert.Equal("uj", File.ReadAllText(forras & "/ket.txt"))
                   ' files.txt names the file written: the source, in a folder too.
                   Assert.Equal("uj", File.ReadAllText(forras & "/mappa/ketto.pdf"))
                   Assert.Contains(forras & "/mappa/ketto.pdf|", File.ReadAllText("C:/Program Files/zenmevex/files.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ASzurolistaBovulJelolodikEsTorlodik()
        Futtat(Sub()
                   Dim f = Ablak({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"})
                   ' An empty pattern must leave Button5 disabled. Typing a pattern then allows
                   ' the add.
                   f.TextBox1.Text = ""
                   Assert.False(f.Button5.Enabled)
                   ' The added pattern lands in the second row after the existing *.txt, and
                   ' elemekch(2) shows it ticked by default.
                   f.TextBox1.Text = "*.doc"
                   f.Button5.PerformClick()
                   Assert.Equal("*.doc", f.C2.Text)
                   Assert.True(f.elemekch(2))
                   f.C2.Checked = False
                   Assert.False(f.elemekch(2))
                   ' The Yes answer is prepared before the delete link is raised.
                   MsgBoxValasz(DialogResult.Yes)
                   f.D1.Links(0).Enabled = True
                   Esemeny(f.D1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.D1.Links(0)))
                   ' The first row was *.txt and now holds *.doc, so the entries below the deleted
                   ' one shifted up and the freed last slot was cleared and hidden.
                   Assert.Equal("*.doc", f.elemek(1))
                   Assert.True(f.elemek(2) = "")
                   Assert.False(f.C2.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AFeladatlistaBovulAtnevezodikSzerkesztodikEsTorlodik()
        Futtat(Sub()
                   Dim f = Ablak({}, {"Munka|True|/tmp/a.txt¤"})
                   ' Button1 opens Panel6 for a new task, and Button9 confirms it as the second
                   ' row.
                   f.Button1.PerformClick()
                   Assert.True(f.Panel6.Visible)
                   f.TextBox5.Text = "Új"
                   f.Button9.PerformClick()
                   Assert.Equal("Új", f.F2.Text)
                   ' The rename item prefills TextBox5 with the first task's current name, and
                   ' Button10 applies the edited name to that row.
                   f.FeladatÁtnevezéseToolStripMenuItem.PerformClick()
                   Assert.Equal("Munka", f.TextBox5.Text)
                   f.TextBox5.Text = "Régi"
                   f.Button10.PerformClick()
                   Assert.Equal("Régi", f.CheckBoxOne.Text)
                   Ablakra(Tipusu("szerkeszt"), Sub(ablak)
                                                    Dim sz = DirectCast(ablak, Szinkronizalas.szerkeszt)
                                                    ' The editor gets one folder and Button4 closes it.
                                                    ' The asserts show that each saved path ends with ¤.
                                                    sz.ListBox1.Items.Add("/tmp/mappa")
                                                    sz.Button4.PerformClick()
                                                End Sub)
                   Esemeny(f.SzLinkTwo, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.SzLinkTwo.Links(0)))
                   Assert.Equal("/tmp/mappa¤", f.szink(2))
                   MsgBoxValasz(DialogResult.Yes)
                   ' Deleting the first task moves the second task up, keeping both its name and
                   ' its path list in slot 1.
                   Esemeny(f.FtLinkOne, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.FtLinkOne.Links(0)))
                   Assert.Equal("Új", f.CheckBoxOne.Text)
                   Assert.Equal("/tmp/mappa¤", f.szink(1))
                   Assert.False(f.F2.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AProgramlistaSzerkesztodikEsVisszaall()
        Futtat(Sub()
                   Dim f = Ablak({}, {"Munka|True|/tmp/a.txt¤"}, {"Saját|True|/tmp/p¤"})
                   ' Button2 adds a program through the same TextBox5 and Button9 pair used for
                   ' tasks, here shown as the second program row.
                   f.Button2.PerformClick()
                   f.TextBox5.Text = "Másik"
                   f.Button9.PerformClick()
                   Assert.Equal("Másik", f.OptionCheckBox2.Text)
                   Ablakra(Tipusu("szerkeszt"), Sub(ablak)
                                                    Dim sz = DirectCast(ablak, Szinkronizalas.szerkeszt)
                                                    ' The existing path is selected and removed with
                                                    ' Button3 before a new one is added, so the saved
                                                    ' list holds only /tmp/q.txt.
                                                    sz.ListBox1.SelectedIndex = 0
                                                    sz.Button3.PerformClick()
                                                    sz.ListBox1.Items.Add("/tmp/q.txt")
                                                    sz.Button4.PerformClick()
                                                End Sub)
                   Esemeny(f.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0)))
                   Assert.Equal("/tmp/q.txt¤", f.szinkprogram(1))
                   MsgBoxValasz(DialogResult.Yes)
                   ' After a Yes answer, the reset item replaces the custom programs, and the
                   ' first row's text returns to its default name.
                   f.VisszaállításAlapállapotbaToolStripMenuItem.PerformClick()
                   Assert.Equal("Outlook Express", f.OptionCheckBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AzEgergorgoAzAlattaLevoListatGorgeti()
        Futtat(Sub()
                   ' Twenty filters and twenty tasks make both lists long enough to scroll.
                   Dim szurok = Enumerable.Range(1, 20).Select(Function(i) "*.a" & i & "|True").ToArray()
                   Dim feladatok = Enumerable.Range(1, 20).Select(Function(i) "F" & i & "|True|").ToArray()
                   Dim f = Ablak(szurok, feladatok)
                   Esemeny(f.Panel2, "OnMouseEnter", EventArgs.Empty)
                   ' The form's wheel handler scrolls the list the mouse last entered. A delta of
                   ' -120 is one notch down, so the task list moves one row and the filter list
                   ' stays on *.a1.
                   Esemeny(f, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
                   Assert.Equal("F2", f.CheckBoxOne.Text)
                   Assert.Equal("*.a1", f.C1.Text)
                   Esemeny(f.Panel1, "OnMouseEnter", EventArgs.Empty)
                   Esemeny(f, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
                   Assert.Equal("*.a2", f.C1.Text)
                   ' A delta of 240 is two notches up. From *.a2 this would go past the top, so
                   ' the list stops at *.a1 instead of going negative.
                   Esemeny(f, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 240))
                   Assert.Equal("*.a1", f.C1.Text)
               End Sub)
    End Sub
End Class
