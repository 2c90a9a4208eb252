Imports System.Text.RegularExpressions

''' <summary>
''' Sending files to other users and receiving them. The maker's server is the stand-in
''' FTP account zenmevex (folder /srv/zenmevex/Szinkronizalas); the own SFTP account is szinkteszt.
''' User and file names carry the test process's id, so other runs do not meet them there.
''' </summary>
Public Class KuldesTeszt
    ''' <summary>
    ''' The server's folder is reached directly through the file system. Kuldott writes into it, the
    ''' assertions read from it and Teszt cleans it.
    ''' </summary>
    Private Const Szerver As String = "/srv/zenmevex/Szinkronizalas/"
    ''' <summary>
    ''' The id goes into user and file names, so Teszt's cleanup pattern only matches what this test
    ''' process made.
    ''' </summary>
    Private ReadOnly id As String = "h8" & Process.GetCurrentProcess().Id

    ''' <summary>The logged-in state the login leaves on the main window ("normal" account).</summary>
    Private Sub Belep(ByVal f As Szinkronizalas.Form1, ByVal nev As String)
        ' The login is set straight on the fields. The FTP fields are emptied here, while
        ' SFTPFiokkalIsAtmegyAKuldottMappa fills them with its own account.
        f.felhasznalonev = nev
        f.Password = "jelszo"
        f.FirstToken = ""
        f.Message = ""
        f.FtpUser = ""
        f.FtpPassword = ""
        f.FtpPathPart = ""
    End Sub

    ''' <summary>A folder with a file in a subfolder, and a file beside it, below the working folder.</summary>
    Private Function Kuldendo(ByVal nev As String) As String()
        ' Every name starts with nev, which the tests give as id. The zips made from these paths
        ' then carry the id too and fall under the cleanup.
        Dim konyvtar = Mappa & "/kuld/" & nev & "mappa"
        Directory.CreateDirectory(konyvtar & "/al")
        ' Accented content checks that the text survives zipping and unpacking unchanged.
        File.WriteAllText(konyvtar & "/al/b.txt", "bé")
        File.WriteAllText(Mappa & "/kuld/" & nev & "level.txt", "levél")
        ' The file comes first and the folder second, and the tests index the result in that
        ' order.
        Return {Mappa & "/kuld/" & nev & "level.txt", konyvtar}
    End Function

    ''' <summary>What a send to cimzett leaves on the maker's server: the zip of forras and a record.</summary>
    Private Sub Kuldott(ByVal forras As String, ByVal cimzett As String)
        ' The zip is named after the last path part without its last extension. For example,
        ' "<id>level.txt" becomes "<id>level.zip", and "<id>mappa" stays whole.
        Dim nev = Path.GetFileName(forras)
        If nev.Contains(".") Then nev = nev.Substring(0, nev.LastIndexOf("."))
        ' 7za adds forras to a zip in the server folder. -bso0 silences its standard output.
        Process.Start("7za", "a -bso0 -tzip """ & Szerver & nev & ".zip"" """ & forras & """").WaitForExit()
        Dim skr = Szerver & "kuldve" & cimzett & ".skr"
        ' Any existing record is trimmed before the new line is added, so two sends give two lines
        ' with no blank line between them. Each line holds a fixed time, the path followed by "|",
        ' then "<>".
        File.WriteAllText(skr, If(File.Exists(skr), File.ReadAllText(skr).Trim(), "") & "2026.01.02. 3:04:05|" & forras & "|<>" & vbCrLf)
    End Sub

    ''' <summary>Runs munka, then removes this test's files from the server.</summary>
    Private Sub Teszt(ByVal munka As Action)
        Futtat(Sub()
                   Try
                       munka()
                   Finally
                       ' Every file with this run's id in its name is removed from the server,
                       ' even when munka failed. This covers both the zips and the kuldve records.
                       For Each n In Directory.GetFiles(Szerver, "*" & id & "*")
                           File.Delete(n)
                       Next
                   End Try
               End Sub)
    End Sub

    ''' <summary>Answers the next folder dialog with OK (its SelectedPath must be set beforehand).</summary>
    Private Sub MappaOK()
        ' The timer ticks every 200 ms on the message loop. It only answers while the test pumps
        ' messages, for example inside the folder dialog's own modal loop.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' OpenForms is copied first, so windows opening or closing during
                               ' the loop do not disturb it.
                               For Each o As Form In New ArrayList(Application.OpenForms)
                                   For Each c As Control In o.Controls
                                       ' The dialog is found by its window text and its OK button.
                                       ' Clicking OK accepts the SelectedPath the caller set, and
                                       ' stopping the timer makes this answer only one dialog.
                                       If TypeOf c Is Button And c.Text = "OK" And o.Text = "Browse For Folder" Then
                                           t.Stop()
                                           CType(c, Button).PerformClick()
                                       End If
                                   Next
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The received-files search as the menu starts it; true when it has ended.</summary>
    Private Function Keres(ByVal f As Szinkronizalas.Form1) As Boolean
        ' The search runs in BWale. It has ended once BWale is idle and ProgressTimer has stopped,
        ' which Var polls for up to 30 seconds.
        f.KapottFájlokKereséseToolStripMenuItem.PerformClick()
        Return Var(Function() Not f.BWale.IsBusy And Not f.ProgressTimer.Enabled, 30)
    End Function

    <Fact>
    Public Sub AKuldesFeltoltiAFeladatotEsFeljegyziACimzettnek()
        Teszt(Sub()
                  Dim forras = Kuldendo(id)
                  ' A folder below a folder with a dot in its name is sent as a folder too.
                  Dim pontos = Mappa & "/kuld/v1.0/" & id & "doboz"
                  Directory.CreateDirectory(pontos)
                  File.WriteAllText(pontos & "/c.txt", "cé")
                  ' The recipient's record starts as just a line break. The anchored pattern below
                  ' then shows that the send leaves only its own entry, with no blank line before
                  ' it.
                  File.WriteAllText(Szerver & "kuldve" & id & "b.skr", vbCrLf)
                  ' One task holds the file, the folder and the folder below the dotted one, each
                  ' ended by "¤".
                  Dim f = Ablak({}, {"Munka|True|" & forras(0) & "¤" & forras(1) & "¤" & pontos & "¤"})
                  f.CheckBox2.Checked = False
                  Belep(f, id & "a")
                  ' The earlier recipient list is one name after its count. The assertions below
                  ' expect it preselected in the send window.
                  f.fajlkuldment = "1<>" & id & "b<>"
                  f.mittoltfel = "régi|"
                  f.Button6.PerformClick()
                  Dim k = Szinkronizalas.My.MyProject.Forms.fajlkuld
                  ' And evaluates every operand, so all three states are read even when the first
                  ' is false.
                  Assert.True(k.Visible And k.CheckBox1.Checked And k.Button1.Enabled)
                  Assert.Equal(id & "b", k.ListBox1.SelectedItem)
                  ' "Egyéb fájlok": a file added with the file dialog, answered as a user does (the
                  ' name typed, then "Open"), goes with the task.
                  Dim egyeb = Mappa & "/kuld/" & id & "egyeb.txt"
                  File.WriteAllText(egyeb, "más")
                  k.CheckBox2.Checked = True
                  ' The file dialog is answered on its own thread. The full path goes into its
                  ' first combo box by tab order, the way a user types it, and then Open is
                  ' clicked.
                  Ablakra(Tipusu("CommonDialog"), Sub(ablak)
                                                      ablak.Controls.OfType(Of ComboBox).OrderBy(Function(c) c.TabIndex).First().Text = egyeb
                                                      ablak.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                                                  End Sub)
                  ' Button2 opens the modal file dialog that Ablakra answers. Button1 then starts
                  ' the send once that has returned.
                  k.Button2.PerformClick()
                  k.Button1.PerformClick()
                  Assert.True(Var(Function() k.alulir.Text = "Készen van!", 30))
                  Assert.True(k.Button1.Enabled)
                  ' Each of the four items must reach the server as its own zip, named as Kuldott
                  ' names them.
                  Assert.True(File.Exists(Szerver & id & "level.zip"))
                  Assert.True(File.Exists(Szerver & id & "mappa.zip"))
                  Assert.True(File.Exists(Szerver & id & "egyeb.zip"))
                  Assert.True(File.Exists(Szerver & id & "doboz.zip"))
                  Dim rekord = File.ReadAllText(Szerver & "kuldve" & id & "b.skr")
                  ' The record must be one line: the time, with a one- or two-digit hour, then the
                  ' four paths in order, each followed by "|", then "<>". For example,
                  ' "2025.03.04. 9:05:06|/a|/b|/c|/d|<>". The paths are escaped because they hold
                  ' regex characters such as dots.
                  Assert.Matches("^\d{4}\.\d\d\.\d\d\. \d+:\d\d:\d\d\|" & Regex.Escape(forras(0) & "|" & forras(1) & "|" & pontos & "|" & egyeb & "|") & "<>\s*$", rekord)
              End Sub)
    End Sub

    <Fact>
    Public Sub AKeresesKilistazzaAKapottFajlokatEsKiuritiAFeljegyzest()
        Teszt(Sub()
                  Dim forras = Kuldendo(id)
                  ' Two sends are noted for recipient b, the file first and then the folder.
                  Kuldott(forras(0), id & "b")
                  Kuldott(forras(1), id & "b")
                  Dim f = Ablak({}, {})
                  Belep(f, id & "b")
                  Dim kf = Szinkronizalas.My.MyProject.Forms.kapfile
                  Dim lista As String() = Nothing
                  ' When kapfile shows, its list is captured. Button2 is pressed through
                  ' BeginInvoke, so it runs after the show has finished.
                  AddHandler kf.VisibleChanged, Sub()
                                                    If kf.Visible Then
                                                        lista = kf.ListBox1.Items.Cast(Of String).ToArray()
                                                        kf.BeginInvoke(Sub() kf.Button2.PerformClick())
                                                    End If
                                                End Sub
                  Assert.True(Keres(f))
                  ' The list must give the sent paths in the order they were recorded.
                  Assert.Equal(forras, lista)
                  ' After the search the recipient's record must be empty, even though nothing was
                  ' downloaded.
                  Assert.Equal("", File.ReadAllText(Szerver & "kuldve" & id & "b.skr").Trim())
              End Sub)
    End Sub

    <Fact>
    Public Sub ALetoltesAKijeloltetAValasztottMappabaBontjaKiEsJelzi()
        Teszt(Sub()
                  Dim forras = Kuldendo(id)
                  Kuldott(forras(0), id & "b")
                  Kuldott(forras(1), id & "b")
                  Dim cel = Mappa & "/cel"
                  Directory.CreateDirectory(cel)
                  Dim f = Ablak({}, {})
                  Belep(f, id & "b")
                  Dim kf = Szinkronizalas.My.MyProject.Forms.kapfile
                  AddHandler kf.VisibleChanged, Sub()
                                                    If kf.Visible Then
                                                        ' The setup runs after kapfile has shown.
                                                        ' SelectedPath is set before MappaOK, because the
                                                        ' dialog's OK accepts whatever path is preset.
                                                        kf.BeginInvoke(Sub()
                                                                           kf.CheckBox1.Checked = True
                                                                           kf.FolderBrowserDialog1.SelectedPath = cel
                                                                           MappaOK()
                                                                           kf.Button1.PerformClick()
                                                                       End Sub)
                                                    End If
                                                End Sub
                  Assert.True(Keres(f))
                  ' Within 30 seconds of the search, kapfile must be hidden again after the
                  ' download.
                  Assert.True(Var(Function() Not kf.Visible, 30))
                  ' The folder's zip is unpacked with its subfolder under cel. The file is
                  ' unpacked beside it.
                  Assert.Equal("bé", File.ReadAllText(cel & "/" & id & "mappa/al/b.txt"))
                  Assert.Equal("levél", File.ReadAllText(cel & "/" & id & "level.txt"))
                  ' The pending list filek1 must be empty afterwards.
                  Assert.Equal(0, kf.filek1.Count)
                  Dim l = Szinkronizalas.My.MyProject.Forms.lf
                  Assert.True(l.Visible)
                  ' The lf notice must be showing and must name the downloaded folder.
                  Assert.Contains(forras(1), l.Label1.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub AzAutomatikusListanLevotKerdesNelkulLetoltiEsJelzi()
        Teszt(Sub()
                  Dim forras = Kuldendo(id)
                  Kuldott(forras(1), id & "b")
                  Dim cel = Mappa & "/auto"
                  Directory.CreateDirectory(cel)
                  Dim f = Ablak({}, {})
                  Belep(f, id & "b")
                  ' The automatic list is used from index 1: a path, its destination and whether
                  ' the entry is on.
                  f.autle(1) = forras(1)
                  f.autlehely(1) = cel
                  f.autlech(1) = True
                  Dim kf = Szinkronizalas.My.MyProject.Forms.kapfile
                  Dim kerdezett = False
                  ' Any visibility change of kapfile counts as being asked. An entry on the
                  ' automatic list must download without it.
                  AddHandler kf.VisibleChanged, Sub() kerdezett = True
                  Assert.True(Keres(f))
                  Assert.Equal("bé", File.ReadAllText(cel & "/" & id & "mappa/al/b.txt"))
                  Assert.False(kerdezett)
                  Dim l = Szinkronizalas.My.MyProject.Forms.lf
                  Assert.True(l.Visible)
                  Assert.Equal("A szinkronizálás a következő fájlokat töltötte le: " & forras(1), l.Label1.Text)
                  ' The height is polled for up to 5 seconds rather than read at once, so it may
                  ' still be changing after the notice shows.
                  Assert.True(Var(Function() l.Height = 90, 5))
              End Sub)
    End Sub

    <Fact>
    Public Sub ASohaNeJelezzeBeallitasElhallgatjaAzAutomatikusLetoltest()
        Teszt(Sub()
                  Dim forras = Kuldendo(id)
                  Kuldott(forras(0), id & "b")
                  Dim cel = Mappa & "/auto"
                  Directory.CreateDirectory(cel)
                  Dim f = Ablak({}, {})
                  Belep(f, id & "b")
                  f.autle(1) = forras(0)
                  f.autlehely(1) = cel
                  f.autlech(1) = True
                  f.SohaNeJelezzeToolStripMenuItem.PerformClick()
                  Assert.Equal(3, f.jelez)
                  ' Both menus must agree: only their third item is checked.
                  Assert.Equal({False, False, True}, {f.ToolStripMenuItem12.Checked, f.ToolStripMenuItem13.Checked, f.ToolStripMenuItem14.Checked})
                  Assert.Equal({False, False, True}, {f.MindigJelezzeToolStripMenuItem.Checked, f.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Checked, f.SohaNeJelezzeToolStripMenuItem.Checked})
                  Assert.True(Keres(f))
                  Assert.Equal("levél", File.ReadAllText(cel & "/" & id & "level.txt"))
                  ' The file still arrives, but the lf notice must not show.
                  Assert.False(Szinkronizalas.My.MyProject.Forms.lf.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub AzAutomatikusLetoltesCsakIrjaFelulBeallitassalIrFelul()
        Teszt(Sub()
                  Dim forras = Kuldendo(id)
                  Dim cel = Mappa & "/auto"
                  Directory.CreateDirectory(cel)
                  ' A file of the same name already sits at the destination with other content.
                  File.WriteAllText(cel & "/" & id & "level.txt", "régi")
                  Dim f = Ablak({}, {})
                  Belep(f, id & "b")
                  f.autle(1) = forras(0)
                  f.autlehely(1) = cel
                  f.autlech(1) = True
                  ' The record is written after the window opened. The search then finds it
                  ' whatever state the window started with.
                  Kuldott(forras(0), id & "b")
                  Assert.True(Keres(f))
                  ' By default the automatic download keeps the file already at the destination.
                  Assert.Equal("régi", File.ReadAllText(cel & "/" & id & "level.txt"))
                  ' The overwrite item must also tick ToolStripMenuItem16 and untick its opposite.
                  f.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.PerformClick()
                  Assert.True(f.ToolStripMenuItem16.Checked And Not f.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked)
                  ' The first search emptied the record, so the file is sent again for the second
                  ' search.
                  Kuldott(forras(0), id & "b")
                  Assert.True(Keres(f))
                  Assert.Equal("levél", File.ReadAllText(cel & "/" & id & "level.txt"))
              End Sub)
    End Sub

    <Fact>
    Public Sub KikapcsoltAutomatikusBejegyzesnelMegkerdezi()
        Teszt(Sub()
                  Dim forras = Kuldendo(id)
                  Kuldott(forras(0), id & "b")
                  Dim f = Ablak({}, {})
                  Belep(f, id & "b")
                  f.autle(1) = forras(0)
                  f.autlehely(1) = Mappa & "/auto"
                  ' The entry exists but is off, so the search must list the file and ask instead
                  ' of downloading it.
                  f.autlech(1) = False
                  Dim kf = Szinkronizalas.My.MyProject.Forms.kapfile
                  Dim lista As String() = Nothing
                  AddHandler kf.VisibleChanged, Sub()
                                                    If kf.Visible Then
                                                        lista = kf.ListBox1.Items.Cast(Of String).ToArray()
                                                        kf.BeginInvoke(Sub() kf.Button2.PerformClick())
                                                    End If
                                                End Sub
                  Assert.True(Keres(f))
                  Assert.Equal({forras(0)}, lista)
                  ' Nothing was downloaded, so the destination folder is never created.
                  Assert.False(Directory.Exists(Mappa & "/auto"))
              End Sub)
    End Sub

    <Fact>
    Public Sub SFTPFiokkalIsAtmegyAKuldottMappa()
        Teszt(Sub()
                  ' Each run gets its own folder in the SFTP account's area. chown lets that
                  ' account write there.
                  Dim hely = "/srv/szinkteszt/" & id
                  Directory.CreateDirectory(hely)
                  ' The recipient's record starts as just a line break, as in the FTP send.
                  File.WriteAllText(hely & "/kuldve" & id & "b.skr", vbCrLf)
                  Process.Start("chown", "-R szinkteszt: " & hely).WaitForExit()
                  Try
                      Dim forras = Kuldendo(id)
                      Dim f = Ablak({}, {"Munka|True|" & forras(1) & "¤"})
                      f.CheckBox2.Checked = False
                      f.felhasznalonev = id & "a"
                      ' These fields point the main window at the local SFTP account. The zip is
                      ' then checked in hely, not in the maker's server folder.
                      f.Message = "SFTP"
                      f.FirstToken = "127.0.0.1"
                      f.FtpUser = "szinkteszt"
                      f.FtpPassword = "teszt123"
                      f.FtpPathPart = hely
                      f.fajlkuldment = "1<>" & id & "b<>"
                      f.Button6.PerformClick()
                      Dim k = Szinkronizalas.My.MyProject.Forms.fajlkuld
                      k.Button1.PerformClick()
                      Assert.True(Var(Function() k.alulir.Text = "Készen van!", 30))
                      Assert.True(File.Exists(hely & "/" & id & "mappa.zip"))
                      ' The same window switches to the recipient's name. Its search then reads
                      ' the same SFTP account and the automatic entry unpacks the folder.
                      f.felhasznalonev = id & "b"
                      f.autle(1) = forras(1)
                      f.autlehely(1) = Mappa & "/cel"
                      f.autlech(1) = True
                      Assert.True(Keres(f))
                      Assert.Equal("bé", File.ReadAllText(Mappa & "/cel/" & id & "mappa/al/b.txt"))
                  Finally
                      ' Teszt only cleans the maker's server folder, so this run's SFTP folder is
                      ' removed here, even on failure.
                      Directory.Delete(hely, True)
                  End Try
              End Sub)
    End Sub

    <Fact>
    Public Sub AzAuTorleseAKesobbiBejegyzeseketFeljebbHozza()
        Teszt(Sub()
                  Dim f = Ablak({}, {})
                  ' Entries 1 and 2 are filled. Entry 3 is empty and marks the end of the list.
                  f.autle(1) = "/x/a" : f.autlehely(1) = "/c1" : f.autlech(1) = True
                  f.autle(2) = "/x/b" : f.autlehely(2) = "/c2" : f.autlech(2) = False
                  f.autle(3) = ""
                  f.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.PerformClick()
                  Dim a = Szinkronizalas.My.MyProject.Forms.au
                  Assert.True(a.Visible And a.Button1.Enabled)
                  Assert.True(a.CheckBox1.Checked)
                  ' Deleting the selected first entry moves entry 2 up, with its off flag, and
                  ' leaves entry 2 empty.
                  a.Button1.PerformClick()
                  Assert.Equal({"/x/b", "/c2", ""}, {f.autle(1), f.autlehely(1), f.autle(2)})
                  Assert.False(f.autlech(1))
                  ' The window must then list only the remaining path. CheckBox1 must follow the
                  ' new first entry's flag.
                  Assert.Equal({"/x/b"}, a.ListBox1.Items.Cast(Of String).ToArray())
                  Assert.False(a.CheckBox1.Checked)
                  ' Deleting the last entry leaves autle(1) empty and disables Button1, so no
                  ' further delete can run.
                  a.Button1.PerformClick()
                  Assert.Equal("", f.autle(1))
                  Assert.False(a.Button1.Enabled)
              End Sub)
    End Sub
End Class
