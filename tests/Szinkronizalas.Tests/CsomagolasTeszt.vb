''' <summary>Packing into archives with 7-Zip, and the kicsomagol unpack window.</summary>
Public Class CsomagolasTeszt
    ''' <summary>
    ''' forras holds the tree to pack and cel receives the archives; both sit under Mappa.
    ''' </summary>
    Private ReadOnly forras As String = Path.Combine(Mappa, "forras")
    Private ReadOnly cel As String = Path.Combine(Mappa, "cel")

    ''' <summary>A file and a folder with a subfolder.</summary>
    Private Sub Forrasfa()
        ' One call creates both "mappa" and "mappa/al".
        Directory.CreateDirectory(forras & "/mappa/al")
        Directory.CreateDirectory(cel)
        File.WriteAllText(forras & "/egy.txt", "egy")
        File.WriteAllText(forras & "/mappa/ketto.txt", "ketto")
        File.WriteAllText(forras & "/mappa/al/harom.doc", "harom")
    End Sub

    ''' <summary>A task with the file and the folder, ticked, filters off.</summary>
    Private Function Feladattal() As Szinkronizalas.Form1
        Forrasfa()
        Dim f = Ablak({}, {"Munka|True|" & forras & "/egy.txt¤" & forras & "/mappa¤"})
        ' This unticks CheckBox2, which the class summary calls the filter switch; with no filters
        ' given, each file in the folder should be packed.
        f.CheckBox2.Checked = False
        Return f
    End Function

    ''' <summary>The folder dialog, when it opens, is answered with mappa.</summary>
    Private Sub MappaValasz(ByVal dialogus As FolderBrowserDialog, ByVal mappa As String)
        ' The handler sets SelectedPath before closing the dialog with OK, so the code under test
        ' reads mappa from FolderBrowserDialog1 as if the user had picked it.
        Ablakra(Tipusu("CommonDialog"), Sub(ablak)
                                             dialogus.SelectedPath = mappa
                                             ablak.DialogResult = DialogResult.OK
                                         End Sub)
    End Sub

    ''' <summary>The names in an archive as "7za l" lists them, once 7za has finished writing it.</summary>
    Private Function Tartalom(ByVal archivum As String) As String()
        Dim nevek As String() = Nothing
        ' The function returns False while 7za cannot list the archive and True once the names are
        ' read; the summary ties this to 7za having finished writing.
        Var(Function()
                Dim ki = Hetza("l -slt """ & archivum & """")
                If ki Is Nothing Then Return False
                ' In "-slt" output the first "Path = " line names the archive itself, which
                ' Skip(1) drops. Substring(7) cuts the 7-character prefix, so "Path = mappa/al"
                ' becomes "mappa/al". Sorting makes the comparison independent of 7za's order.
                nevek = ki.Split({vbLf}, StringSplitOptions.None).Where(Function(s) s.StartsWith("Path = ")).Skip(1).Select(Function(s) s.Substring(7)).OrderBy(Function(s) s).ToArray()
                Return True
            End Function)
        Return nevek
    End Function

    ''' <summary>Debian's 7za with the given arguments: its output, or Nothing when it fails.</summary>
    Private Function Hetza(ByVal parancs As String) As String
        ' Redirecting output requires UseShellExecute = False. Reading to the end before
        ' WaitForExit keeps a full pipe from blocking 7za forever.
        Dim p = Process.Start(New ProcessStartInfo("7za", parancs) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim ki = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        ' Any nonzero exit code, such as an unreadable or half-written archive, gives Nothing,
        ' which callers treat as failure.
        Return If(p.ExitCode = 0, ki, Nothing)
    End Function

    Private Function Kicsomagolo(ByVal f As Szinkronizalas.Form1) As Szinkronizalas.kicsomagol
        f.KicsomagolásToolStripMenuItem.PerformClick()
        Dim k = Szinkronizalas.My.MyProject.Forms.kicsomagol
        ' The assert requires the default instance from My.Forms to be the window the menu item
        ' showed, within the given limit.
        Assert.True(Var(Function() k.Visible, 5))
        Return k
    End Function

    ''' <summary>A click on the list as the user's mouse gives it (CheckedListBox has no PerformClick).</summary>
    Private Sub Kattint(ByVal lista As CheckedListBox)
        ' OnClick is protected, so it is looked up on Control through reflection and invoked on
        ' the list. This runs the window's click handling as a real click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AGomb7zArchivumotKeszitMindenFajlbolEsMappabol()
        Futtat(Sub()
                   Dim f = Feladattal()
                   f.SevenZipMenuItem.PerformClick()
                   ' Exactly one of the five format items stays ticked, so picking 7z unticks Zip.
                   Assert.Equal({False, True, False, False, False}, {f.ZipMenuItem.Checked, f.SevenZipMenuItem.Checked, f.GzipMenuItem.Checked, f.Bzip2MenuItem.Checked, f.TarMenuItem.Checked})
                   MappaValasz(f.FolderBrowserDialog1, cel)
                   f.Button3.PerformClick()
                   ' Packing runs in the background. A re-enabled menu with Panel4 hidden marks
                   ' the end, and the archives are read only after that.
                   Assert.True(Var(Function() f.MenuStrip1.Enabled AndAlso Not f.Panel4.Visible))
                   ' Each listed file or folder gets its own archive named after its last path
                   ' part, with the extension replaced, so "egy.txt" becomes "egy.7z".
                   Assert.Equal({"egy.txt"}, Tartalom(cel & "/egy.7z"))
                   ' A folder archive keeps the folder itself as its top entry.
                   Assert.Equal({"mappa", "mappa/al", "mappa/al/harom.doc", "mappa/ketto.txt"}, Tartalom(cel & "/mappa.7z"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AMenupontIsMappatKerEsAHatterbenZipbeCsomagol()
        Futtat(Sub()
                   Dim f = Feladattal()
                   f.Bzip2MenuItem.PerformClick()
                   f.ToolStripMenuItem2.PerformClick()
                   ' Bzip2 is picked first, yet only Zip is ticked after ToolStripMenuItem2, so
                   ' that item selects zip.
                   Assert.Equal({True, False, False, False, False}, {f.ZipMenuItem.Checked, f.SevenZipMenuItem.Checked, f.GzipMenuItem.Checked, f.Bzip2MenuItem.Checked, f.TarMenuItem.Checked})
                   MappaValasz(f.FolderBrowserDialog1, cel)
                   ' This menu route also asks for the target folder before packing starts.
                   f.BecsomagolásToolStripMenuItem1.PerformClick()
                   Assert.True(Var(Function() f.MenuStrip1.Enabled AndAlso Not f.Panel4.Visible))
                   Assert.Equal({"egy.txt"}, Tartalom(cel & "/egy.zip"))
                   Assert.Equal({"mappa", "mappa/al", "mappa/al/harom.doc", "mappa/ketto.txt"}, Tartalom(cel & "/mappa.zip"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GzipnelAMappaTarbaKerulPontosNevuSzuloMappaAlattIs()
        Futtat(Sub()
                   Forrasfa()
                   Directory.CreateDirectory(forras & "/v1.0/doboz")
                   File.WriteAllText(forras & "/v1.0/doboz/negy.txt", "negy")
                   ' "v1.0" has a dot in its name and "doboz" sits under it, which checks that
                   ' archive names are not cut at a dot in the name or in the parent path.
                   Dim f = Ablak({}, {"Munka|True|" & forras & "/mappa¤" & forras & "/v1.0/doboz¤" & forras & "/v1.0¤"})
                   f.CheckBox2.Checked = False
                   ' With Gzip chosen, each folder is expected as a .tar archive rather than a
                   ' compressed single file.
                   f.GzipMenuItem.PerformClick()
                   MappaValasz(f.FolderBrowserDialog1, cel)
                   f.Button3.PerformClick()
                   Assert.True(Var(Function() f.MenuStrip1.Enabled AndAlso Not f.Panel4.Visible))
                   Assert.Equal({"mappa", "mappa/al", "mappa/al/harom.doc", "mappa/ketto.txt"}, Tartalom(cel & "/mappa.tar"))
                   Assert.Equal({"doboz", "doboz/negy.txt"}, Tartalom(cel & "/doboz.tar"))
                   ' "v1.0" yields "v1.0.tar", not "v1.tar", and its archive still contains the
                   ' nested "doboz".
                   Assert.Equal({"v1.0", "v1.0/doboz", "v1.0/doboz/negy.txt"}, Tartalom(cel & "/v1.0.tar"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SzurokkelAMappabolCsakAJeloltVegzodesekKerulnekAzArchivumba()
        Futtat(Sub()
                   Forrasfa()
                   ' The .dat file is there to be left out, because its filter is unticked.
                   File.WriteAllText(forras & "/mappa/al/negy.dat", "negy")
                   Dim f = Ablak({"*.doc|True", "*.txt|True", "*.dat|False"}, {"Munka|True|" & forras & "/egy.txt¤" & forras & "/mappa¤"})
                   ' Giving filters leaves CheckBox2 ticked, so filtering is on for this task.
                   Assert.True(f.CheckBox2.Checked)
                   MappaValasz(f.FolderBrowserDialog1, cel)
                   f.Button3.PerformClick()
                   Assert.True(Var(Function() f.MenuStrip1.Enabled AndAlso Not f.Panel4.Visible))
                   ' Only *.doc and *.txt files are packed, named relative to the folder, with no
                   ' "mappa/" prefix and no folder entries. negy.dat is left out.
                   Assert.Equal({"al/harom.doc", "ketto.txt"}, Tartalom(cel & "/mappa.zip"))
                   ' A single listed file is still packed, because it matches the ticked *.txt
                   ' filter.
                   Assert.Equal({"egy.txt"}, Tartalom(cel & "/egy.zip"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ElvetettMappavalasztasnalNemCsomagolEsNemZarLe()
        Futtat(Sub()
                   Dim f = Feladattal()
                   Dim kerdezte = False
                   ' Cancelling the folder dialog must still show that dialog. kerdezte records
                   ' that it was opened.
                   Ablakra(Tipusu("CommonDialog"), Sub(ablak)
                                                       kerdezte = True
                                                       ablak.DialogResult = DialogResult.Cancel
                                                   End Sub)
                   f.Button3.PerformClick()
                   Assert.True(kerdezte)
                   Assert.False(f.Panel4.Visible)
                   Assert.True(f.MenuStrip1.Enabled)
                   ' Nothing was started: the panel stays hidden, the menu stays enabled and
                   ' UpdateWorker is idle.
                   Assert.False(f.UpdateWorker.IsBusy)
               End Sub)
    End Sub

    <Fact>
    Public Sub ATalcaFormatumValasztasaMentodikEsVisszatoltodik()
        Futtat(Sub()
                   Dim f = Ablak({}, {})
                   ' ToolStripMenuItem5 is followed by a save and only then by a click on Tar.
                   f.ToolStripMenuItem5.PerformClick()
                   f.ModifyToolStripMenuItem.PerformClick()
                   f.TarMenuItem.PerformClick()
                   f.betolt(Sajat & "szinkronizal.skr")
                   ' After the reload Bzip2 is ticked, so ToolStripMenuItem5 chose bzip2 and the
                   ' save kept it, while the unsaved Tar click was overwritten by betolt.
                   Assert.Equal({False, False, False, True, False}, {f.ZipMenuItem.Checked, f.SevenZipMenuItem.Checked, f.GzipMenuItem.Checked, f.Bzip2MenuItem.Checked, f.TarMenuItem.Checked})
               End Sub)
    End Sub

    <Fact>
    Public Sub AKicsomagoloAblakbanListaEsArchivumokVehetokFelEsTorolhetok()
        Futtat(Sub()
                   Dim f = Ablak({}, {})
                   Dim k = Kicsomagolo(f)
                   ' Button1 opens Panel1 to take a name, and Button7 confirms it and hides the
                   ' panel again.
                   k.Button1.PerformClick()
                   Assert.True(k.Panel1.Visible)
                   k.TextBox1.Text = "Mentés"
                   k.Button7.PerformClick()
                   Assert.False(k.Panel1.Visible)
                   ' The new list follows the default "1. kicsomagolás", so its name is stored at
                   ' f.feladatoknev(1).
                   Assert.Equal({"1. kicsomagolás", "Mentés"}, k.CheckedListBox1.Items.Cast(Of String).ToArray())
                   Assert.Equal("Mentés", f.feladatoknev(1))
                   k.CheckedListBox1.SelectedIndex = 1
                   For Each archivum In {"/a/egy.zip", "/a/ketto.7z", "/a/harom.tar"}
                       ' The handler only sets FileName and closes the dialog without setting OK;
                       ' each pick is still appended.
                       Ablakra(Tipusu("CommonDialog"), Sub(ablak)
                                                           k.OpenFileDialog1.FileName = archivum
                                                           ablak.Close()
                                                       End Sub)
                       k.Button3.PerformClick()
                   Next
                   ' Archives are appended in pick order, each followed by "¤", in the selected
                   ' list's feladatok slot.
                   Assert.Equal("/a/egy.zip¤/a/ketto.7z¤/a/harom.tar¤", f.feladatok(1))
                   k.CheckedListBox1.SelectedIndex = 1
                   k.ListBox1.SelectedIndex = 1
                   ' Button5 removes the selected ListBox1 row, here index 1, "/a/ketto.7z", and
                   ' the other paths keep their order.
                   k.Button5.PerformClick()
                   Assert.Equal("/a/egy.zip¤/a/harom.tar¤", f.feladatok(1))
                   k.CheckedListBox1.SelectedIndex = 0
                   ' The message box is answered Yes in advance, because deleting list 0 asks for
                   ' confirmation.
                   MsgBoxValasz(DialogResult.Yes)
                   k.Button2.PerformClick()
                   Assert.Equal({"Mentés"}, k.CheckedListBox1.Items.Cast(Of String).ToArray())
                   ' Deleting list 0 shifts the later lists down: "Mentés" and its archives move
                   ' to index 0.
                   Assert.Equal({"/a/egy.zip¤/a/harom.tar¤", "Mentés"}, {f.feladatok(0), f.feladatoknev(0)})
                   ' Slot 1 is left as an empty name.
                   Assert.True(f.feladatoknev(1) = "")
                   k.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AKicsomagoloABejeloltListaArchivumaitAMappabaBontjaKi()
        Futtat(Sub()
                   Forrasfa()
                   ' The archives are built directly with 7za; NotNull means it exited with code
                   ' 0.
                   Assert.NotNull(Hetza("a -tzip """ & cel & "/egy.zip"" """ & forras & "/egy.txt"""))
                   Assert.NotNull(Hetza("a -t7z """ & cel & "/mappa.7z"" """ & forras & "/mappa"""))
                   Dim f = Ablak({}, {})
                   ' The list is written straight into the main window's arrays, without going
                   ' through the kicsomagol window.
                   f.feladatok(1) = cel & "/egy.zip¤" & cel & "/mappa.7z¤"
                   f.feladatoknev(1) = "Mentés"
                   Dim k = Kicsomagolo(f)
                   ' SetItemChecked alone raises no click, so Kattint follows it to let the window
                   ' react to the ticked list.
                   k.CheckedListBox1.SetItemChecked(1, True)
                   Kattint(k.CheckedListBox1)
                   Dim ki = Path.Combine(Mappa, "ki")
                   MappaValasz(k.FolderBrowserDialog1, ki)
                   k.Button6.PerformClick()
                   ' Unpacking is done once GroupBox1 is enabled again and the files exist. The
                   ' folder archive recreates "mappa/al" under ki.
                   Assert.True(Var(Function() k.GroupBox1.Enabled AndAlso File.Exists(ki & "/egy.txt") AndAlso File.Exists(ki & "/mappa/al/harom.doc")))
                   Assert.Equal("egy", File.ReadAllText(ki & "/egy.txt"))
                   Assert.Equal("ketto", File.ReadAllText(ki & "/mappa/ketto.txt"))
                   Assert.Equal("harom", File.ReadAllText(ki & "/mappa/al/harom.doc"))
                   ' A cancelled folder choice unpacks nothing, not even into the folder chosen before.
                   Directory.Delete(ki, True)
                   ' This closes the dialog with Cancel. The previous answer, ki, is still in
                   ' SelectedPath, which is why the check below matters.
                   Ablakra(Tipusu("CommonDialog"), Sub(ablak) ablak.DialogResult = DialogResult.Cancel)
                   k.Button6.PerformClick()
                   ' ki must not appear within the wait limit, so the old SelectedPath was not
                   ' reused.
                   Assert.False(Var(Function() Directory.Exists(ki), 3))
                   Assert.True(k.GroupBox1.Enabled)
                   k.Close()
               End Sub)
    End Sub
End Class
