''' <summary>
''' Accounts on the maker's server (ftp.example, folder /srv/zenmevex/Szinkronizalas) and
''' on an own SFTP server (the test account, folder h7fiok in its home). A dialog is worked from a
''' timer that runs inside its modal loop, and a message box is read and closed the same way.
''' </summary>
Public Class FiokTeszt
    ''' <summary>
    ''' The tests read and write the server's folder directly through these local paths. For
    ''' SftpMappa, "h7fiok" is the folder typed as relative to the SFTP user's home.
    ''' </summary>
    Private Const Gyarto As String = "/srv/zenmevex/Szinkronizalas/"
    Private Const SftpMappa As String = "/srv/szinkteszt/h7fiok/"

    ''' <summary>Runs munka once, from the message loop then running, as soon as feltetel holds.</summary>
    Private Shared Sub Amikor(ByVal feltetel As Func(Of Boolean), ByVal munka As Action)
        ' A Windows Forms timer ticks from the message loop, and a modal ShowDialog runs one too.
        ' This lets the test fill in a dialog while PerformClick is blocked on it.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If feltetel() Then
                                   ' The timer stops before munka so that, if munka opens a modal
                                   ' loop of its own, later ticks cannot run it again.
                                   t.Stop()
                                   munka()
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The open window of type nev (by name, as Mono's message box is not public).</summary>
    Private Shared Function Nyitott(ByVal nev As String) As Form
        ' Only visible windows count, so default instances that are closed or hidden are not
        ' matched.
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = nev AndAlso x.Visible)
    End Function

    ''' <summary>Reads the text of the message box once it opens, closes it, then closes ablak.</summary>
    Private Shared Sub UzenetetBezar(ByVal ablak As Form, ByVal kapott As List(Of String))
        Amikor(Function() Nyitott("MessageBoxForm") IsNot Nothing,
               Sub()
                   Dim mb = Nyitott("MessageBoxForm")
                   ' The text is read from Mono's private field msgbox_text through reflection.
                   kapott.Add(mb.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mb))
                   mb.Close()
                   ' ablak is closed only after the box is gone, which lets the handler that
                   ' called MsgBox return first. Closing ablak ends the menu item's PerformClick.
                   Amikor(Function() Nyitott("MessageBoxForm") Is Nothing, Sub() ablak.Close())
               End Sub)
    End Sub

    ''' <summary>The accounts' folder on the SFTP server, owned by its user as the server makes it.</summary>
    Private Shared Sub SftpMappaLegyen()
        Directory.CreateDirectory(SftpMappa)
        ' "szinkteszt:" with an empty group after the colon sets the owner and that user's login
        ' group.
        Process.Start("chown", "szinkteszt: " & SftpMappa).WaitForExit()
    End Sub

    Private Shared Function Nev() As String
        ' "h7" plus the first 8 hex digits of a new GUID, e.g. "h73f2a9c1b". A fresh name keeps
        ' tests from sharing server files.
        Return "h7" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    Private Shared Function Ures() As Szinkronizalas.Form1
        Return Ablak({"*.txt|True"}, {"Munka|False|/tmp/a.txt¤"})
    End Function

    ''' <summary>Logs in through the login dialog of ToolStripMenuItem18.</summary>
    Private Shared Sub Belep(ByVal f As Szinkronizalas.Form1, ByVal nev As String, ByVal jelszo As String, Optional ByVal sftp As Boolean = False)
        ' The handler is set up before the click, because PerformClick blocks until the login
        ' dialog closes. With sftp, the server address, its user, its password and the folder are
        ' filled in too.
        Dim b = Szinkronizalas.My.MyProject.Forms.bejelentkez
        Amikor(Function() b.Visible, Sub()
                                         b.TextBox1.Text = nev
                                         b.TextBox2.Text = jelszo
                                         If sftp Then
                                             b.CheckBox3.Checked = True
                                             b.TextBox3.Text = "127.0.0.1"
                                             b.TextBox5.Text = "szinkteszt"
                                             b.TextBox4.Text = "teszt123"
                                             b.TextBox6.Text = "h7fiok"
                                         End If
                                         b.Button2.PerformClick()
                                     End Sub)
        f.ToolStripMenuItem18.PerformClick()
    End Sub

    <Fact>
    Public Sub UjFelhasznaloASajatSftpKiszolgalonJonLetre()
        Futtat(Sub()
                   Dim f = Ures()
                   Dim u = Nev()
                   Dim uj = Szinkronizalas.My.MyProject.Forms.ujfelhasznalo
                   Amikor(Function() uj.Visible, Sub()
                                                     uj.TextBox1.Text = u
                                                     uj.TextBox2.Text = "titok"
                                                     uj.TextBox3.Text = "titok"
                                                     uj.CheckBox2.Checked = True
                                                     uj.TextBox4.Text = "127.0.0.1"
                                                     uj.TextBox6.Text = "szinkteszt"
                                                     uj.TextBox5.Text = "teszt123"
                                                     uj.TextBox7.Text = "h7fiok"
                                                     ' The click runs inside the modal loop. On success
                                                     ' ujfelhasznalo closes itself, which ends the menu
                                                     ' item's PerformClick, so uj is no longer visible.
                                                     uj.Button2.PerformClick()
                                                 End Sub)
                   f.ÚjFelhasználóToolStripMenuItem.PerformClick()
                   Assert.False(uj.Visible)
                   ' The first line of the account file is its password.
                   Assert.Equal("titok", File.ReadAllLines(SftpMappa & u & ".skr")(0))
                   Assert.True(File.Exists(SftpMappa & "kuldve" & u & ".skr"))
                   File.Delete(SftpMappa & u & ".skr")
                   File.Delete(SftpMappa & "kuldve" & u & ".skr")
               End Sub)
    End Sub

    <Fact>
    Public Sub UjFelhasznaloUresJelszotNemFogadEl()
        Futtat(Sub()
                   Dim f = Ures()
                   Dim u = Nev()
                   Dim uj = Szinkronizalas.My.MyProject.Forms.ujfelhasznalo
                   Dim kapott As New List(Of String)
                   Amikor(Function() uj.Visible, Sub()
                                                     uj.TextBox1.Text = u
                                                     ' The closer is armed before Button2, because MsgBox
                                                     ' blocks Button2's handler until the box is closed.
                                                     UzenetetBezar(uj, kapott)
                                                     uj.Button2.PerformClick()
                                                 End Sub)
                   f.ÚjFelhasználóToolStripMenuItem.PerformClick()
                   Assert.Equal({"Adja meg a felhasználónevet és a jelszót!"}, kapott)
                   ' An empty password must create nothing on the server.
                   Assert.False(File.Exists(Gyarto & u & ".skr"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BejelentkezesAGyartoKiszolgalojan()
        Futtat(Sub()
                   Dim f = Ures()
                   Dim u = Nev()
                   ' The account is made by writing its file directly: the password on the first
                   ' line.
                   File.WriteAllText(Gyarto & u & ".skr", "titok" & vbCrLf)
                   Belep(f, u, "titok")
                   File.Delete(Gyarto & u & ".skr")
                   Assert.Equal(u, f.felhasznalonev)
                   Assert.Equal("Szinkronizálás  -  Bejelentkezve: " & u, f.Text)
                   ' A login without auto-login leaves sajatfelhasznalo.skr empty after trimming.
                   Assert.Equal("", File.ReadAllText(Sajat & "sajatfelhasznalo.skr").Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub RosszJelszoraHibauzenetJonEsNemLepBe()
        Futtat(Sub()
                   Dim f = Ures()
                   Dim u = Nev()
                   File.WriteAllText(Gyarto & u & ".skr", "titok" & vbCrLf)
                   Dim kapott As New List(Of String)
                   ' After the message the login window is closed, so that Belep's menu click
                   ' returns.
                   UzenetetBezar(Szinkronizalas.My.MyProject.Forms.bejelentkez, kapott)
                   Belep(f, u, "rossz")
                   File.Delete(Gyarto & u & ".skr")
                   Assert.Equal({"A jelszó hibás!"}, kapott)
                   Assert.Equal("", f.felhasznalonev & "")
               End Sub)
    End Sub

    <Fact>
    Public Sub AutomatikusBejelentkezesIndulaskor()
        Futtat(Sub()
                   Dim u = Nev()
                   File.WriteAllText(Gyarto & u & ".skr", "titok" & vbCrLf)
                   ' The saved login is "user<>password<>mode<>", with "normal" for the built-in
                   ' server.
                   File.WriteAllText(Sajat & "sajatfelhasznalo.skr", u & "<>titok<>normal<>" & vbCrLf)
                   Dim f = Ures()
                   ' The login at start happens after the window exists, so the test waits for the
                   ' title to change.
                   Var(Function() f.Text.Contains("Bejelentkezve"))
                   File.Delete(Gyarto & u & ".skr")
                   Assert.Equal("Szinkronizálás  -  Bejelentkezve: " & u, f.Text)
                   Assert.True(f.AubejMenuItem.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub AutomatikusBejelentkezesSajatSftpKiszolgalora()
        Futtat(Sub()
                   Dim u = Nev()
                   SftpMappaLegyen()
                   File.WriteAllText(SftpMappa & u & ".skr", "titok" & vbCrLf)
                   File.WriteAllText(Sajat & "sajatfelhasznalo.skr", u & "<>titok<>SFTP<>127.0.0.1<>teszt123<>szinkteszt<>h7fiok<>" & vbCrLf)
                   Dim f = Ures()
                   Var(Function() f.Text.Contains("Bejelentkezve"))
                   File.Delete(SftpMappa & u & ".skr")
                   Assert.Equal("Szinkronizálás  -  Bejelentkezve: " & u, f.Text)
                   Assert.Equal({"SFTP", "127.0.0.1", "szinkteszt", "h7fiok"}, {f.Message, f.FirstToken, f.FtpUser, f.FtpPathPart})
               End Sub)
    End Sub

    <Fact>
    Public Sub JelszoModositasaUtanAzUjJelszoAzErvenyes()
        Futtat(Sub()
                   Dim f = Ures()
                   Dim u = Nev()
                   File.WriteAllText(Gyarto & u & ".skr", "regi" & vbCrLf)
                   Belep(f, u, "regi")
                   ' Auto-login is ticked, so the new password must also reach
                   ' sajatfelhasznalo.skr.
                   f.AubejMenuItem.Checked = True
                   Amikor(Function() Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Text = "Jelszó módosítása"),
                          Sub()
                              ' The input box is found by its title, and its first TextBox
                              ' receives the new password.
                              Dim ib = Application.OpenForms.Cast(Of Form)().First(Function(x) x.Text = "Jelszó módosítása")
                              ib.Controls.OfType(Of TextBox)().First().Text = "uj"
                              ib.AcceptButton.PerformClick()
                          End Sub)
                   f.Jelmod.PerformClick()
                   Dim szerveren = File.ReadAllLines(Gyarto & u & ".skr")(0)
                   File.Delete(Gyarto & u & ".skr")
                   Assert.Equal("uj", szerveren)
                   Assert.Equal("uj", f.Password)
                   ' The saved line keeps the "normal" mode and now holds the new password.
                   Assert.Equal(u & "<>uj<>normal<>", File.ReadAllText(Sajat & "sajatfelhasznalo.skr").Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub FelhasznaloTorleseASajatSftpKiszolgalorol()
        Futtat(Sub()
                   Dim f = Ures()
                   Dim u = Nev()
                   SftpMappaLegyen()
                   File.WriteAllText(SftpMappa & u & ".skr", "titok" & vbCrLf)
                   File.WriteAllText(SftpMappa & "kuldve" & u & ".skr", vbCrLf)
                   Belep(f, u, "titok", True)
                   Assert.Equal(u, f.felhasznalonev)
                   Dim t = Szinkronizalas.My.MyProject.Forms.tor
                   Amikor(Function() t.Visible, Sub()
                                                    t.TextBox2.Text = "titok"
                                                    t.Button1.PerformClick()
                                                End Sub)
                   ' The menu click blocks until tor closes itself after a successful deletion.
                   f.FELTOR.PerformClick()
                   Assert.False(File.Exists(SftpMappa & u & ".skr"))
                   Assert.False(File.Exists(SftpMappa & "kuldve" & u & ".skr"))
                   Assert.Equal("", f.felhasznalonev)
                   ' Deleting also logs out: the name is cleared and the title shows no login.
                   Assert.Equal("Szinkronizálás  -  Nincs bejelentkezve", f.Text)
               End Sub)
    End Sub
End Class
