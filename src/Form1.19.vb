Imports system.net
Imports System.Media
Imports Microsoft.VisualBasic
Imports Jscape.Ssh
Imports System.Security.AccessControl
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SFTPMentésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SFTPMentésToolStripMenuItem.Click

        mindigeeee = False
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
        Me.Update()
        Panel5.Visible = True
        ProgressTimer.Enabled = True
        SyncWorker.RunWorkerAsync()

    End Sub

    Private Sub BW9_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker.DoWork
        SynchronizeViaSftp()
        mithajt(0) = "VEG"
    End Sub
    Private Sub eltuntet_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eltuntet.Tick
        FadeOpacity = FadeOpacity - 0.04
        If FadeOpacity <= 0 Then
            Me.Opacity = 0
            eltuntet.Enabled = False
            Me.Hide()
        Else
            Me.Opacity = FadeOpacity
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        au.ListBox1.Items.Clear()
        Dim f As Double = 1
        Do While autle(f) <> ""
            au.ListBox1.Items.Add(autle(f))
            f = f + 1
        Loop
        If au.ListBox1.Items.Count > 0 Then
            au.ListBox1.SelectedIndex = 0
            au.Button1.Enabled = True
        End If
        au.TextBox1.Text = ""
        au.Show()
        au.Focus()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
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
                If FirstToken = "" Then
                    PrintLine(c, felhasznalonev & "<>" & Password & "<>" & "normal" & "<>")
                Else
                    PrintLine(c, felhasznalonev & "<>" & Password & "<>" & Message & "<>" & FirstToken & "<>" & FtpPassword & "<>" & FtpUser & "<>" & alma & "<>")
                End If
                FileClose(c)
            Else
                MsgBox("Nincs bejelentkezve!", MsgBoxStyle.Critical)
            End If
        Else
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
        jelezmutat()
    End Sub

    Private Sub ToolStripMenuItem11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripMenuItem11.MouseMove
        jelezmutat()
    End Sub



    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        FirstIndex = 1
        firesit()
    End Sub
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        FirstIndex = 2
        firesit()
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        tor.TextBox2.Text = ""
        tor.ShowDialog()
    End Sub


    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        beallitmutat()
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
        If felhasznalonev = "" Then
            Exit Sub
        End If
        If My.Computer.Network.IsAvailable Then
            letoltfileellenoriz()
        End If
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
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

    Private Sub STARTING_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles STARTING.DoWork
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
                ContentBuffer = cssss
                EnteredUserName = NextToken()
                Password = NextToken()
                OtherText = ContentBuffer

                If My.Computer.Network.IsAvailable Then
                    If OtherText = "normal<>" Then
                        VerifyRemoteLogin()
                    Else
                        Message = NextToken()
                        If Message = "FTP" Then
                            FetchRemoteSettings()
                        Else
                            VerifyLocalLogin()
                        End If
                    End If
                Else
                    MsgBox("Csatlakozzon az internethez!", MsgBoxStyle.Critical)
                End If
            End If
        End If
        star(0) = "VEGE"
    End Sub

    Private Sub START_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles START.Tick
        Select Case star(1)
            Case "egyes"
                AubejMenuItem.Checked = True
                Me.Text = "Szinkronizálás  -  Bejelentkezve: " & felhasznalonev
            Case "kettes"
                Me.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        End Select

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
        ToolStripMenuItem16.Checked = (FirstIndex = 1)
        ToolStripMenuItem19.Checked = (FirstIndex = 2)
        ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked = ToolStripMenuItem16.Checked
        NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked = ToolStripMenuItem19.Checked
    End Sub

    Private Sub letoltfileellenoriz()
    End Sub

End Class
