Imports system.net
Imports System.Media
Imports Microsoft.VisualBasic
Imports Jscape.Ssh
Imports System.Security.AccessControl
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Locks the menu, all five group boxes and the tray menu, and stops Timer2, so no second sync,
    ''' login or scheduled received-files check can start while SyncWorker runs. Nothing in this
    ''' handler enables them again.
    ''' </summary>
    Private Sub SFTPMentésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SFTPMentésToolStripMenuItem.Click

        mindigUjabbnal = False
        ' almappa takes TextBox6's text as it stands, and an empty box leaves it empty.
        If TextBox6.Text <> "" Then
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
        ' Repaints at once, so the new icon and the disabled controls show before the background
        ' work begins.
        Me.Update()
        Panel5.Visible = True
        ProgressTimer.Enabled = True
        ' RunWorkerAsync throws if SyncWorker is still busy, and the disabled menu keeps this item
        ' from being clicked again meanwhile.
        SyncWorker.RunWorkerAsync()

    End Sub

    Private Sub BW9_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker.DoWork
        ' SynchronizeViaSftp runs on a thread-pool thread. When it returns, mithajt(0) = "VEG"
        ' marks the run as over for the UI side to notice.
        SynchronizeViaSftp()
        mithajt(0) = "VEG"
    End Sub
    Private Sub ProcessWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ProcessWorker.DoWork
        ' Reports through the same mithajt(0) slot as SyncWorker, so the flag alone does not tell
        ' which of the two workers finished.
        SynchronizeViaFtp()
        mithajt(0) = "VEG"
    End Sub
    Private Sub eltuntet_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eltuntet.Tick
        ' Starting from full opacity, 0.04 per tick takes about 25 ticks to reach 0. The form is
        ' then hidden and the timer stops itself.
        FadeOpacity = FadeOpacity - 0.04
        If FadeOpacity <= 0 Then
            Me.Opacity = 0
            eltuntet.Enabled = False
            Me.Hide()
        Else
            Me.Opacity = FadeOpacity
        End If
    End Sub

    ''' <summary>
    ''' The fade-in that Form1_Load starts: the twin of eltuntet_Tick.
    ''' </summary>
    Private Sub megjelenit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles megjelenit.Tick
        ' Counts up from wherever FadeOpacity stands. It is clamped to exactly 1 on the last step,
        ' and then the timer disables itself.
        FadeOpacity = FadeOpacity + 0.04
        If FadeOpacity >= 1 Then
            Me.Opacity = 1
            megjelenit.Enabled = False
        Else
            Me.Opacity = FadeOpacity
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' Rebuilt on every opening, because the au form instance is reused and still holds the
        ' previous list.
        au.ListBox1.Items.Clear()
        Dim f As Double = 1
        ' autle is read from index 1 upward and ends at its first empty entry. Entries after a gap
        ' are never shown.
        Do While autle(f) <> ""
            au.ListBox1.Items.Add(autle(f))
            f = f + 1
        Loop
        ' Only a non-empty list gets a selection, since setting SelectedIndex = 0 on an empty
        ' ListBox throws.
        If au.ListBox1.Items.Count > 0 Then
            au.ListBox1.SelectedIndex = 0
            au.Button1.Enabled = True
        End If
        au.TextBox1.Text = ""
        au.Show()
        au.Focus()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click, AubejMenuItem.Click
        ' This handler serves both items and flips AubejMenuItem's tick itself. The saved file
        ' below then follows the new state.
        If AubejMenuItem.Checked = True Then
            AubejMenuItem.Checked = False
        Else
            AubejMenuItem.Checked = True
        End If

        If AubejMenuItem.Checked = True Then
            If felhasznalonev <> "" Then
                Dim m As String
                Dim c As Double
                m = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
                c = FreeFile()
                FileOpen(c, m, OpenMode.Output)
                ' The record's fields are joined by "<>", with a trailing "<>". For the default
                ' server it is name<>password<>normal<>. Otherwise it holds name, password,
                ' Message, FirstToken, FtpPassword, FtpUser and FtpPathPart in that order, which
                ' is the order STARTING_DoWork reads back.
                If FirstToken = "" Then
                    PrintLine(c, felhasznalonev & "<>" & Password & "<>" & "normal" & "<>")
                Else
                    PrintLine(c, felhasznalonev & "<>" & Password & "<>" & Message & "<>" & FirstToken & "<>" & FtpPassword & "<>" & FtpUser & "<>" & FtpPathPart & "<>")
                End If
                FileClose(c)
            Else
                MsgBox("Nincs bejelentkezve!", MsgBoxStyle.Critical)
            End If
        Else
            ' Unticking leaves the file in place with one empty line. At the next start,
            ' STARTING_DoWork takes an empty first line to mean "show the login dialog".
            If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr") Then
                My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr")
            End If
            Dim m As String
            Dim c As Double
            m = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
            c = FreeFile()
            FileOpen(c, m, OpenMode.Output)
            PrintLine(c, "")
            FileClose(c)
        End If
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        ' jelez 1, 2 and 3 are the three notify choices, and jelezmutat moves the ticks to match.
        jelez = 1
        jelezmutat()
    End Sub
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        jelez = 2
        jelezmutat()
    End Sub
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        jelez = 3
        jelezmutat()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ' Refreshes the submenu's ticks when the parent item is clicked or hovered, before the
        ' submenu shows.
        jelezmutat()
    End Sub

    Private Sub ToolStripMenuItem11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripMenuItem11.MouseMove
        jelezmutat()
    End Sub



    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        ' FirstIndex 1 means overwrite and 2 means keep. BWale_DoWork passes FirstIndex = 1 as
        ' kapottletolt's felulir.
        FirstIndex = 1
        firesit()
    End Sub
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        FirstIndex = 2
        firesit()
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        ' tor is shown through its default instance, which keeps its controls' contents between
        ' showings, so the box is emptied before each modal show.
        tor.TextBox2.Text = ""
        tor.ShowDialog()
    End Sub

    Private Sub FELTOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FELTOR.Click
        tor.TextBox2.Text = ""
        tor.ShowDialog()
    End Sub


    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        beallitmutat()
        ' FrequencyValue must lie within the NumericUpDown's Minimum and Maximum, or the
        ' assignment throws.
        beallitgyakori.NumericUpDown1.Value = FrequencyValue
        beallitgyakori.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        firesit()
    End Sub
    Private Sub ToolStripMenuItem15_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripMenuItem15.MouseMove
        firesit()
    End Sub

    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        ' Without a logged-in user or a network, the click does nothing and shows no message.
        If felhasznalonev = "" Then
            Exit Sub
        End If
        If My.Computer.Network.IsAvailable Then
            letoltfileellenoriz()
        End If
    End Sub

    ' The main menu's twins of the tray menu's received-files items.
    Private Sub MindigJelezzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MindigJelezzeToolStripMenuItem.Click
        jelez = 1
        jelezmutat()
    End Sub
    Private Sub CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Click
        jelez = 2
        jelezmutat()
    End Sub
    Private Sub SohaNeJelezzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SohaNeJelezzeToolStripMenuItem.Click
        jelez = 3
        jelezmutat()
    End Sub
    Private Sub ÍrjaFelülACélhelyenLévőtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Click
        FirstIndex = 1
        firesit()
    End Sub
    Private Sub NeÍrjaFelülACélhelyenLévőtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Click
        FirstIndex = 2
        firesit()
    End Sub
    Private Sub AutomatikusFájlLetöltéseEseténToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomatikusFájlLetöltéseEseténToolStripMenuItem.Click
        firesit()
    End Sub
    Private Sub AutomatikusFájlLetöltéseEseténToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AutomatikusFájlLetöltéseEseténToolStripMenuItem.MouseMove
        firesit()
    End Sub
    Private Sub FájlLetöltésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FájlLetöltésToolStripMenuItem.Click
        jelezmutat()
    End Sub
    Private Sub FájlLetöltésToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FájlLetöltésToolStripMenuItem.MouseMove
        jelezmutat()
    End Sub
    Private Sub AutomatikusanLetöltendőFájlokListájaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Click
        ' The main menu's items reuse the tray handlers, so both menus act the same way.
        ToolStripMenuItem10_Click(sender, e)
    End Sub
    Private Sub KapottFájlokKereséseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KapottFájlokKereséseToolStripMenuItem.Click
        ToolStripMenuItem22_Click(sender, e)
    End Sub
    Private Sub letoltkapottfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles letoltkapottfile.Click
        jelezmutat()
        firesit()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        ' The same reset sequence appears in STARTING_DoWork. bejelentkez is a reused default
        ' instance, so every field, including the CheckBoxes, must be cleared before each showing.
        bejelentkez.CheckBox1.Checked = False
        bejelentkez.TextBox1.Text = ""
        bejelentkez.TextBox2.Text = ""
        bejelentkez.CheckBox2.Checked = False
        bejelentkez.CheckBox3.Checked = False
        bejelentkez.TextBox4.Text = ""
        bejelentkez.TextBox5.Text = ""
        bejelentkez.TextBox6.Text = ""
        bejelentkez.TextBox3.Text = ""
        bejelentkez.Button2.Enabled = True
        bejelentkez.ShowDialog()
    End Sub

    Private Sub BejelentkezésMásFelhasználóvalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BejelentkezésMásFelhasználóvalToolStripMenuItem.Click
        bejelentkez.CheckBox1.Checked = False
        bejelentkez.TextBox1.Text = ""
        bejelentkez.TextBox2.Text = ""
        bejelentkez.CheckBox2.Checked = False
        bejelentkez.CheckBox3.Checked = False
        bejelentkez.TextBox4.Text = ""
        bejelentkez.TextBox5.Text = ""
        bejelentkez.TextBox6.Text = ""
        bejelentkez.TextBox3.Text = ""
        bejelentkez.Button2.Enabled = True
        bejelentkez.ShowDialog()
    End Sub

    Private Sub ÚjFelhasználóToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÚjFelhasználóToolStripMenuItem.Click
        ' ujfelhasznalo is emptied the same way on every opening, so no data from an earlier
        ' registration remains.
        ujfelhasznalo.TextBox1.Text = ""
        ujfelhasznalo.TextBox2.Text = ""
        ujfelhasznalo.TextBox3.Text = ""
        ujfelhasznalo.TextBox4.Text = ""
        ujfelhasznalo.TextBox5.Text = ""
        ujfelhasznalo.TextBox6.Text = ""
        ujfelhasznalo.TextBox7.Text = ""
        ujfelhasznalo.CheckBox1.Checked = False
        ujfelhasznalo.CheckBox2.Checked = False
        ujfelhasznalo.Button2.Enabled = True
        ujfelhasznalo.ShowDialog()
    End Sub

    ''' <summary>
    ''' A new password for the logged-in user, written into the account's file on its server
    ''' (and into sajatfelhasznalo.skr when it logs in automatically).
    ''' </summary>
    Private Sub Jelmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Jelmod.Click, JelszóMódosításaToolStripMenuItem1.Click
        Dim uj, m As String
        Dim c As Double
        ' A cancelled or empty InputBox returns "", which leaves everything unchanged.
        uj = InputBox("Az új jelszó:", "Jelszó módosítása")
        If uj = "" Then Exit Sub
        m = "C:/Program Files/zenmevex/Szinkronizalas/" & felhasznalonev & ".skr"
        c = FreeFile()
        ' The new password is written alone into a local <user>.skr, which is then uploaded over
        ' the account's file on the server.
        FileOpen(c, m, OpenMode.Output)
        PrintLine(c, uj)
        FileClose(c)
        ' From here on, any error jumps to hibs, which deletes the local copy and reports the
        ' failure. The user's Password is then left as it was.
        On Error GoTo hibs
        ' hiba is cleared first, so only a failure flagged during this upload keeps Password from
        ' changing.
        hiba = False
        If FirstToken = "" Then
            feltolt(m, "ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/" & felhasznalonev & ".skr")
        ElseIf Message = "FTP" Then
            feltolt(m, "ftp://" & FtpUser & ":" & FtpPassword & "@" & FirstToken & FtpPathPart & "/" & felhasznalonev & ".skr")
        Else
            ' Any Message other than "FTP" sends the file through sfeltolt, with the host, user
            ' and password as separate arguments.
            sfeltolt(FirstToken, FtpUser, FtpPassword, m, FtpPathPart & "/" & felhasznalonev & ".skr")
        End If
        My.Computer.FileSystem.DeleteFile(m)
        If hiba = True Then Exit Sub
        Password = uj
        ' With auto-login on, the saved record is rewritten in the same field order as when it was
        ' ticked, so the next start logs in with the new password.
        If AubejMenuItem.Checked = True Then
            c = FreeFile()
            FileOpen(c, "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr", OpenMode.Output)
            If FirstToken = "" Then
                PrintLine(c, felhasznalonev & "<>" & Password & "<>" & "normal" & "<>")
            Else
                PrintLine(c, felhasznalonev & "<>" & Password & "<>" & Message & "<>" & FirstToken & "<>" & FtpPassword & "<>" & FtpUser & "<>" & FtpPathPart & "<>")
            End If
            FileClose(c)
        End If
        Exit Sub
hibs:
        My.Computer.FileSystem.DeleteFile(m)
        MsgBox("Hiba: Ön valószínűleg rossz adatokat adott meg!" & vbCrLf & "Kérem próbálja újra!", MsgBoxStyle.Critical)
    End Sub

    Private Sub STARTING_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles STARTING.DoWork
        ' kapottletolt unpacks with 7za.exe, so it is fetched here when missing. With no network
        ' it stays missing.
        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/7za.exe") = False Then
            If My.Computer.Network.IsAvailable = True Then
                letolt("http://downloads.example/Szinkronizalas/7za.exe", "C:/Program Files/zenmevex/7za.exe")
            End If
        End If
        If RareSyncEnabled = True Then
            If utana = True Then
                ellenoriz()
            End If
        End If
        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr") Then
            Dim m As String, cssss As String
            Dim c As Double
            m = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
            c = FreeFile()
            FileOpen(c, m, OpenMode.Input)
            ' Only the first line is read, so the whole auto-login record has to sit on one line.
            cssss = LineInput(c)
            FileClose(c)
            If cssss = "" Then
                bejelentkez.CheckBox1.Checked = False
                bejelentkez.TextBox1.Text = ""
                bejelentkez.TextBox2.Text = ""
                bejelentkez.CheckBox2.Checked = False
                bejelentkez.CheckBox3.Checked = False
                bejelentkez.TextBox4.Text = ""
                bejelentkez.TextBox5.Text = ""
                bejelentkez.TextBox6.Text = ""
                bejelentkez.TextBox3.Text = ""
                bejelentkez.Button2.Enabled = True
                bejelentkez.ShowDialog()
            Else
                ' NextToken takes tokens off ContentBuffer in order. After the name and password
                ' are taken, OtherText holds the rest. A default-server record leaves exactly
                ' "normal<>".
                ContentBuffer = cssss
                EnteredUserName = NextToken()
                Password = NextToken()
                OtherText = ContentBuffer

                If My.Computer.Network.IsAvailable Then
                    If OtherText = "normal<>" Then
                        VerifyRemoteLogin()
                    Else
                        ' For other records the third field is read. "FTP" means an own FTP
                        ' server, and any other value goes to VerifyLocalLogin.
                        Message = NextToken()
                        If Message = "FTP" Then
                            FetchRemoteSettings()
                        Else
                            VerifyLocalLogin()
                        End If
                    End If
                Else
                    ' With a saved record but no network, no login is tried. star(0) is still set
                    ' below, so the title ends as "not logged in".
                    MsgBox("Csatlakozzon az internethez!", MsgBoxStyle.Critical)
                End If
            End If
        End If
        ' Set on every path through this handler, so START_Tick always stops eventually.
        star(0) = "VEGE"
    End Sub

    Private Sub START_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles START.Tick
        ' star(1) can switch the title while the start-up work is still running. "egyes" also
        ' ticks auto-login, since a saved record was used.
        Select Case star(1)
            Case "egyes"
                AubejMenuItem.Checked = True
                Me.Text = "Szinkronizálás  -  Bejelentkezve: " & felhasznalonev
            Case "kettes"
                Me.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        End Select

        ' Once the worker has finished, the title is settled from felhasznalonev alone, whatever
        ' star(1) said, and the polling timer stops.
        If star(0) = "VEGE" Then
            If felhasznalonev <> "" Then
                Me.Text = "Szinkronizálás  -  Bejelentkezve: " & felhasznalonev
            Else
                Me.Text = "Szinkronizálás  -  Nincs bejelentkezve"
            End If
            START.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Ticks the notify setting that jelez holds, in the tray menu and in the main menu.
    ''' </summary>
    Private Sub jelezmutat()
        ' Each tray item is ticked only for its own value. A jelez outside 1 to 3 leaves all three
        ' unticked, and the main-menu items copy the tray items.
        ToolStripMenuItem12.Checked = (jelez = 1)
        ToolStripMenuItem13.Checked = (jelez = 2)
        ToolStripMenuItem14.Checked = (jelez = 3)
        MindigJelezzeToolStripMenuItem.Checked = ToolStripMenuItem12.Checked
        CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Checked = ToolStripMenuItem13.Checked
        SohaNeJelezzeToolStripMenuItem.Checked = ToolStripMenuItem14.Checked
    End Sub

    ''' <summary>
    ''' Ticks the overwrite setting that FirstIndex holds, in the tray menu and in the main menu.
    ''' </summary>
    Private Sub firesit()
        ' As in jelezmutat, the tray items are computed and the main menu mirrors them. A
        ' FirstIndex other than 1 or 2 leaves both unticked.
        ToolStripMenuItem16.Checked = (FirstIndex = 1)
        ToolStripMenuItem19.Checked = (FirstIndex = 2)
        ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked = ToolStripMenuItem16.Checked
        NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked = ToolStripMenuItem19.Checked
    End Sub

    ''' <summary>
    ''' Starts the search for received files (BWale) unless one runs or kapfile is still open; the
    ''' answer comes back through mithajt(42) in ProgressTimer's tick.
    ''' </summary>
    Private Sub letoltfileellenoriz()
        ' Both conditions are always evaluated, since And does not short-circuit. While kapfile is
        ' open, no new search starts, so its list is not refilled under the user.
        If BWale.IsBusy = False And kapfile.Visible = False Then
            LetoltottNevek = ""
            ' ProgressTimer is what later sees mithajt(42) = "VVV".
            ProgressTimer.Enabled = True
            ' The UI thread's kapfile instance is passed along, so the worker fills that very
            ' instance rather than a per-thread default one.
            BWale.RunWorkerAsync(kapfile)
        End If
    End Sub

    ''' <summary>
    ''' Reads what was sent to this user: kuldve&lt;user&gt;.skr on the account's server, one line
    ''' of "date|path|path|...|&lt;&gt;" records written by TransferFiles, is fetched and left there
    ''' empty. Its paths go into filek1 of the kapfile in e.Argument (the main thread's). A path
    ''' with a ticked entry on the auto-download list is downloaded to its place at once and
    ''' flagged in Letoltott. Ends with mithajt(42) = "VVV" whatever happened.
    ''' </summary>
    Private Sub BWale_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWale.DoWork
        Dim kf As kapfile = e.Argument
        Dim hely As String = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & felhasznalonev & ".skr"
        Dim cim, sor, rekord, resz As String
        Dim fn, i, f As Integer
        ReceivedCount = 0
        kf.filek1.Clear()
        ' Any failure, from the download up to the emptying of the remote copy, jumps to vege with
        ' filek1 still empty. Records are parsed only after the server copy has been blanked.
        On Error GoTo vege
        If FirstToken = "" Then
            cim = "ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/kuldve" & felhasznalonev & ".skr"
        Else
            cim = "ftp://" & FtpUser & ":" & FtpPassword & "@" & FirstToken & FtpPathPart & "/kuldve" & felhasznalonev & ".skr"
        End If
        'LETÖLTÉS
        If FirstToken = "" Or Message = "FTP" Then
            ' DownloadFile overwrites any local copy and waits up to 100000 ms.
            My.Computer.Network.DownloadFile(cim, hely, "", "", False, 100000, True)
        Else
            sleltolt(FirstToken, FtpUser, FtpPassword, FtpPathPart & "/kuldve" & felhasznalonev & ".skr", hely)
        End If
        fn = FreeFile()
        FileOpen(fn, hely, OpenMode.Input)
        sor = LineInput(fn)
        FileClose(fn)
        'ÜRÍTÉS
        fn = FreeFile()
        FileOpen(fn, hely, OpenMode.Output)
        PrintLine(fn, "")
        FileClose(fn)
        If FirstToken = "" Or Message = "FTP" Then
            My.Computer.Network.UploadFile(hely, cim, "", "", False, 100000)
        Else
            sfeltolt(FirstToken, FtpUser, FtpPassword, hely, FtpPathPart & "/kuldve" & felhasznalonev & ".skr")
        End If
        My.Computer.FileSystem.DeleteFile(hely)

        ' Example: "t1|C:\a\x.txt|C:\b|<>t2|C:\c.doc|<>" splits into "t1|C:\a\x.txt|C:\b|",
        ' "t2|C:\c.doc|" and "". Skipping each first part and dropping empty parts leaves three
        ' paths.
        For Each rekord In Split(sor, "<>")
            ' The first part of a record is the time of the send.
            For Each resz In Split(rekord, "|").Skip(1)
                If resz <> "" Then kf.filek1.Add(resz)
            Next
        Next
        ReceivedCount = kf.filek1.Count
        ' Letoltott is indexed from 1 and reset for every received path before matching starts.
        For i = 1 To ReceivedCount
            Letoltott(i) = False
        Next
        For i = 1 To ReceivedCount
            f = 1
            ' Each path is compared with the auto-download entries up to the first empty autle.
            ' The first match whose autlech is ticked downloads the path to its autlehely, and
            ' setting Letoltott(i) ends the search for that path.
            Do While autle(f) <> "" And Letoltott(i) = False
                If autle(f) = kf.filek1(i) And autlech(f) = True Then
                    ' The global overwrite choice decides here. FirstIndex 1 overwrites existing
                    ' files, and anything else keeps them.
                    kapottletolt(kf.filek1(i), autlehely(f), FirstIndex = 1)
                    Letoltott(i) = True
                End If
                f = f + 1
            Loop
        Next
' Reached both after success and through On Error, so the UI side is always told that the check
' has ended.
vege:
        mithajt(42) = "VVV"
    End Sub

    ''' <summary>
    ''' Fetches the archive of one received path from the account's server (named as becsomagol1
    ''' names it: a file's name without its extension, or the folder's name, with ".zip") into the
    ''' program's folder, unpacks it into hova, overwriting what is there only when felulir is
    ''' True, and deletes the fetched archive. Errors reach the caller.
    ''' </summary>
    Public Sub kapottletolt(ByVal mit As String, ByVal hova As String, ByVal felulir As Boolean)
        ' InStrRev gives the 1-based position of the last separator, which as a 0-based Substring
        ' start skips past it. With "\" as separator, "C:\docs\report.txt" gives position 8 and
        ' "report.txt". Without a separator, the position is 0 and the whole string is kept.
        Dim nev As String = mit.Substring(InStrRev(mit, Elvalaszto))
        If InStr(nev, ".") <> 0 Then
            ' The cut is at the last dot. "report.txt" gives position 7 and Substring(0, 6) =
            ' "report", and "a.b.c" becomes "a.b". A folder name without a dot is kept whole.
            nev = nev.Substring(0, InStrRev(nev, ".") - 1)
        End If
        nev = nev & ".zip"
        Dim helyi As String = "C:/Program Files/zenmevex/Szinkronizalas/" & nev
        If FirstToken = "" Then
            My.Computer.Network.DownloadFile("ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/" & nev, helyi, "", "", False, 100000, True)
        ElseIf Message = "FTP" Then
            My.Computer.Network.DownloadFile("ftp://" & FtpUser & ":" & FtpPassword & "@" & FirstToken & FtpPathPart & "/" & nev, helyi, "", "", False, 100000, True)
        Else
            sleltolt(FirstToken, FtpUser, FtpPassword, FtpPathPart & "/" & nev, helyi)
        End If
        ' 7za's x extracts with full paths, -y answers every prompt, and -o names the target
        ' folder. -aoa overwrites existing files and -aos skips them. Shell waits for 7za to exit,
        ' so the archive is not deleted while it is in use.
        Shell(Chr(34) & "C:/Program Files/zenmevex/7za" & Chr(34) & " x -y -ao" & IIf(felulir, "a", "s") & " " & Chr(34) & "-o" & hova & Chr(34) & " " & Chr(34) & helyi & Chr(34), vbHide, True)
        ' The archive is deleted only after a successful unpack. An error on the way leaves it in
        ' the program's folder.
        My.Computer.FileSystem.DeleteFile(helyi)
    End Sub

    ''' <summary>
    ''' Shows the lf pop-up with szoveg the way the received-files check does (ProgressTimer's
    ''' tick); LFEL_Tick moves it. kapfile calls it while it is shown modally, so the desktop is
    ''' measured from Screen: a bejelentkez shown then stays disabled afterwards (seen under Mono).
    ''' </summary>
    Public Sub lfmutat(ByVal szoveg As String)
        ' The working area is measured once and then reused. Its width and height are the corner
        ' that LFEL_Tick anchors the pop-up to.
        If ablakmeretx = 0 Then
            ablakmeretx = Screen.PrimaryScreen.WorkingArea.Width
            ablakmerety = Screen.PrimaryScreen.WorkingArea.Height
        End If
        merre = 1
        HeightValue = 0
        lf.Height = 0
        lf.Width = 0
        FadeOpacity = 0
        WidthValue = 0
        ' The pop-up is placed far off-screen at zero size, so it shows nothing until the first
        ' LFEL tick gives it its real bounds.
        lf.Top = 10000
        lf.Left = 10000
        lf.Label1.Text = szoveg
        lf.Show()
        lf.Focus()
        LFEL.Enabled = True
    End Sub

    ''' <summary>
    ''' Moves lf in the lower right corner of the desktop (ablakmeretx, ablakmerety): merre 1 grows
    ''' and fades it in to its full 300 x 90, then it stays for about five seconds (merre 0,
    ''' counted in lfido), and merre 2 shrinks it away and stops the timer.
    ''' </summary>
    Private Sub LFEL_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LFEL.Tick
        Select Case merre
            Case 1
                ' At 3 px of height and 10 px of width per tick, 30 ticks reach 90 x 300. Opacity
                ' would reach 1.2 by then and is set to exactly 1.
                HeightValue = HeightValue + 3
                WidthValue = WidthValue + 10
                FadeOpacity = FadeOpacity + 0.04
                If HeightValue >= 90 Then
                    FadeOpacity = 1
                    lfido = 0
                    merre = 0
                End If
            Case 0
                lfido = lfido + 1
                ' The pop-up holds still for 500 ticks before it starts shrinking.
                If lfido >= 500 Then merre = 2
            Case 2
                ' Shrinks at the same rate. After 30 ticks the height reaches 0, and the timer
                ' stops and hides lf.
                HeightValue = HeightValue - 3
                WidthValue = WidthValue - 10
                FadeOpacity = FadeOpacity - 0.04
                If HeightValue <= 0 Then
                    LFEL.Enabled = False
                    lf.Hide()
                    Exit Sub
                End If
        End Select
        lf.Opacity = FadeOpacity
        ' Left and top are the screen size minus the current size, so the right and bottom edges
        ' stay on the working area's corner. For example, at 150 x 45 the pop-up starts 150 px
        ' left of the right edge.
        lf.SetBounds(ablakmeretx - WidthValue, ablakmerety - HeightValue, WidthValue, HeightValue)
    End Sub
    ''' <summary>
    ''' Counts ticks of the hold phase only, and is reset when growth ends.
    ''' </summary>
    Private lfido As Integer

    ''' <summary>
    ''' Ticks once a minute while no backup runs; every FrequencyValue minutes a logged-in user's
    ''' received files are looked for.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Example: with a FrequencyValue of 15, checks run on the 15th, 30th and later ticks. A
        ' value of 0 or less triggers one on every tick.
        gyakoritimer = gyakoritimer + 1
        If gyakoritimer >= FrequencyValue Then
            ' The counter restarts even when no user is logged in or the network is down, so a
            ' skipped check waits a full period.
            gyakoritimer = 0
            If felhasznalonev <> "" And My.Computer.Network.IsAvailable Then
                letoltfileellenoriz()
            End If
        End If
    End Sub

End Class
