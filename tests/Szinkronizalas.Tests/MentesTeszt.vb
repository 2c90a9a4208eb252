Imports System.Reflection

''' <summary>The FTP and SFTP backups to the stand-in servers (account szinkteszt).</summary>
Public Class MentesTeszt
    Private Const Otthon As String = "/srv/szinkteszt"
    Private ReadOnly forras As String = Path.Combine(Mappa, "forras")
    ''' <summary>
    ''' The process id keeps runs in separate processes out of each other's remote folder, for
    ''' example "mentesteszt-1234". The Finally blocks delete only that folder.
    ''' </summary>
    Private ReadOnly nev As String = "mentesteszt-" & Process.GetCurrentProcess().Id

    ''' <summary>
    ''' The task "Mentés": a file, a folder with a subfolder, a folder with a dot in its name (and a
    ''' file the filters keep back), on a window whose server fields hold the test account and the
    ''' folder mappa_; with no filters every file is backed up.
    ''' </summary>
    Private Function Feladat(ByVal szurok As String(), ByVal jelszo As String, ByVal mappa_ As String) As Szinkronizalas.Form1
        ' One call creates both mappa and its subfolder al.
        Directory.CreateDirectory(forras & "/mappa/al")
        File.WriteAllText(forras & "/egy.txt", "egy")
        File.WriteAllText(forras & "/mappa/ketto.txt", "ketto")
        File.WriteAllText(forras & "/mappa/al/harom.txt", "harom")
        ' negy.exe is the only source file that the "*.txt;*.doc;" filter leaves out.
        File.WriteAllText(forras & "/negy.exe", "negy")
        ' A folder name with a dot checks that its .txt file is still uploaded, both with and
        ' without type filters.
        Directory.CreateDirectory(forras & "/v1.2")
        File.WriteAllText(forras & "/v1.2/ot.txt", "ot")
        ' The task row separates its name, a flag and the path list with "|". Every path, the last
        ' one included, ends in "¤", and folders are listed whole.
        Dim f = Ablak(szurok, {"Mentés|True|" & forras & "/egy.txt¤" & forras & "/negy.exe¤" & forras & "/mappa¤" & forras & "/v1.2¤"})
        f.TextBox2.Text = "127.0.0.1"
        f.TextBox3.Text = "szinkteszt"
        f.TextBox4.Text = jelszo
        f.TextBox6.Text = mappa_
        ' Filtering is switched on only when filters are given, so Feladat({}) backs up every
        ' file.
        f.CheckBox2.Checked = szurok.Length > 0
        ' The repeat tests click this item again after changing a file or a filter and before the
        ' second backup, so it comes before each backup click.
        f.SzinkronizálásToolStripMenuItem.PerformClick()
        Return f
    End Function

    ''' <summary>The text of the open message box, which it closes; Nothing when none is open.</summary>
    Private Shared Function Uzenet() As String
        ' Only a visible MessageBox counts, so a hidden form left over from an earlier test is
        ' skipped.
        Dim ablak = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(a) a.Visible AndAlso Tipusu("MessageBox")(a))
        If ablak Is Nothing Then Return Nothing
        ' The close is queued with BeginInvoke, so the text is read first and the modal box then
        ' closes on the UI thread.
        ablak.BeginInvoke(Sub() ablak.DialogResult = DialogResult.OK)
        ' The text comes from the message box form's non-public field msgbox_text.
        Return ablak.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ablak)
    End Function

    ''' <summary>Waits until the backup ends; a message box on the way is closed and fails the test.</summary>
    Private Shared Sub Vegig(ByVal f As Szinkronizalas.Form1)
        ' The disabled menu proves the click started a backup; otherwise the wait below would
        ' succeed at once.
        Assert.False(f.MenuStrip1.Enabled)
        ' The wait ends either on the re-enabled menu or on a message box appearing, whichever
        ' comes first.
        Var(Function() f.MenuStrip1.Enabled OrElse Application.OpenForms.Cast(Of Form).Any(Function(a) a.Visible AndAlso Tipusu("MessageBox")(a)), 30)
        ' A message box here means the backup failed. Uzenet also closes it, so it cannot block
        ' later tests.
        Assert.Null(Uzenet())
        Assert.True(f.MenuStrip1.Enabled)
        Assert.False(f.Panel5.Visible)
        ' A user's next click comes after the worker's completion; the test waits for it too.
        Assert.True(Var(Function() Not f.SyncWorker.IsBusy AndAlso Not f.ProcessWorker.IsBusy))
    End Sub

    <Fact>
    Public Sub AzFtpMentesAFeladatotAKiszolgaloMappajabaTolti()
        Futtat(Sub()
                   Try
                       Dim f = Feladat({}, "teszt123", "/" & nev)
                       f.FTPToolStripMenuItem.PerformClick()
                       Vegig(f)
                       ' With nev "mentesteszt-1234", this reads
                       ' /srv/szinkteszt/mentesteszt-1234/egy.txt.
                       Assert.Equal("egy", File.ReadAllText(Otthon & "/" & nev & "/egy.txt"))
                       Assert.Equal("ketto", File.ReadAllText(Otthon & "/" & nev & "/mappa/ketto.txt"))
                       Assert.Equal("harom", File.ReadAllText(Otthon & "/" & nev & "/mappa/al/harom.txt"))
                       Assert.Equal("ot", File.ReadAllText(Otthon & "/" & nev & "/v1.2/ot.txt"))
                   Finally
                       ' Cleanup runs even when an assert fails, so reruns start without the
                       ' remote folder.
                       If Directory.Exists(Otthon & "/" & nev) Then Directory.Delete(Otthon & "/" & nev, True)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AzSftpMentesAFeladatotAKiszolgaloMappajabaToltiASzurovel()
        Futtat(Sub()
                   Try
                       ' This is one filter row holding two patterns separated by ";", ticked by
                       ' "|True".
                       Dim f = Feladat({"*.txt;*.doc;|True"}, "teszt123", Otthon & "/" & nev)
                       f.SFTPMentésToolStripMenuItem.PerformClick()
                       Vegig(f)
                       Assert.Equal("egy", File.ReadAllText(Otthon & "/" & nev & "/egy.txt"))
                       Assert.Equal("ketto", File.ReadAllText(Otthon & "/" & nev & "/mappa/ketto.txt"))
                       Assert.Equal("harom", File.ReadAllText(Otthon & "/" & nev & "/mappa/al/harom.txt"))
                       Assert.Equal("ot", File.ReadAllText(Otthon & "/" & nev & "/v1.2/ot.txt"))
                       ' The filter must keep back the one file that does not end in .txt or .doc.
                       Assert.False(File.Exists(Otthon & "/" & nev & "/negy.exe"))
                   Finally
                       If Directory.Exists(Otthon & "/" & nev) Then Directory.Delete(Otthon & "/" & nev, True)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AMegismeteltSftpMentesAMeglevoMappakbaIsFeltolt()
        Futtat(Sub()
                   Try
                       Dim f = Feladat({}, "teszt123", Otthon & "/" & nev)
                       f.SFTPMentésToolStripMenuItem.PerformClick()
                       Vegig(f)
                       ' Changing a file deep in the tree makes the second run upload into folders
                       ' that already exist on the server.
                       File.WriteAllText(forras & "/mappa/al/harom.txt", "harom2")
                       f.SzinkronizálásToolStripMenuItem.PerformClick()
                       f.SFTPMentésToolStripMenuItem.PerformClick()
                       Vegig(f)
                       Assert.Equal("harom2", File.ReadAllText(Otthon & "/" & nev & "/mappa/al/harom.txt"))
                   Finally
                       If Directory.Exists(Otthon & "/" & nev) Then Directory.Delete(Otthon & "/" & nev, True)
                   End Try
               End Sub)
    End Sub

    ''' <summary>A filter unticked before the next backup takes no other ticked filter with it.</summary>
    <Fact>
    Public Sub AKivettSzuroMasikSzurotNemVisziMagaval()
        Futtat(Sub()
                   Try
                       ' These are three separate filter rows, each ticked, unlike the single row
                       ' with two patterns above.
                       Dim f = Feladat({"*.doc|True", "*.txt|True", "*.exe|True"}, "teszt123", Otthon & "/" & nev)
                       f.SFTPMentésToolStripMenuItem.PerformClick()
                       Vegig(f)
                       ' Deleting the remote folder means the second run's output alone decides
                       ' the assert below.
                       Directory.Delete(Otthon & "/" & nev, True)
                       f.C1.Checked = False
                       f.SzinkronizálásToolStripMenuItem.PerformClick()
                       f.SFTPMentésToolStripMenuItem.PerformClick()
                       Vegig(f)
                       ' negy.exe must arrive because the *.exe row stays ticked after the change.
                       Assert.Equal("negy", File.ReadAllText(Otthon & "/" & nev & "/negy.exe"))
                   Finally
                       If Directory.Exists(Otthon & "/" & nev) Then Directory.Delete(Otthon & "/" & nev, True)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub RosszJelszonalAProgramHibauzeneteJonEsAzAblakFeloldodik()
        Futtat(Sub()
                   ' The empty folder and wrong password make the login fail before any upload.
                   Dim f = Feladat({}, "rossz", "")
                   ' The "FTP mentés" button does what the menu item does.
                   f.Button7.PerformClick()
                   Dim szoveg As String = Nothing
                   ' The text is captured inside the poll because Uzenet closes the box as it
                   ' reads it.
                   Assert.True(Var(Function()
                                       szoveg = Uzenet()
                                       Return szoveg IsNot Nothing
                                   End Function, 30))
                   Assert.StartsWith("Hiba: Ön valószínűleg rossz adatokat adott meg!", szoveg)
                   ' After the error, the menu must come back and Panel5 must hide, just as after
                   ' a successful run.
                   Assert.True(Var(Function() f.MenuStrip1.Enabled AndAlso Not f.Panel5.Visible))
                   ' Only one message box is expected; a second one would fail here.
                   Assert.Null(Uzenet())
               End Sub)
    End Sub
End Class
