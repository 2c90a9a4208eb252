Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TIM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick

    ' Len above 3 means a three-character tag plus at least one character of text, so "L2|Másolás"
    ' puts "Másolás" into Label2 and clearing the slot makes each message act only once.
    If Len(mithajt(1)) > 3 Then
        If (mithajt(1).Substring(0, 3)) = "L2|" Then
            Label2.Text = mithajt(1).Substring(3)
            mithajt(1) = ""
        End If
    End If
    If Len(mithajt(2)) > 3 Then
        If (mithajt(2).Substring(0, 3)) = "PM|" Then
            ' The text after "PM|" is converted to an Integer implicitly, so "PM|250" sets the
            ' bar's Maximum to 250.
            ProgressBar1.Maximum = mithajt(2).Substring(3)
            mithajt(2) = ""
            Me.Update()
        End If
    End If
    If Len(mithajt(3)) > 3 Then
        If (mithajt(3).Substring(0, 3)) = "PM|" Then
            ProgressBar2.Maximum = mithajt(3).Substring(3)
            mithajt(3) = ""
            Me.Update()
        End If
    End If
    ' Slot 4 is a queue of four-character tokens for ProgressBar2, read from the front until
    ' empty: each "PVAL" steps the value by one, and each "PVA0" resets it to 0. For example,
    ' "PVALPVALPVA0PVAL" goes 1, 2, 0, 1 and leaves the bar at 1.
    If Len(mithajt(4)) > 3 Then
        While mithajt(4) <> ""
            If (mithajt(4).Substring(0, 4)) = "PVAL" Then
                ' Stepping stops at Maximum, because a Value above Maximum would throw.
                If ProgressBar2.Maximum > ProgressBar2.Value Then
                    ProgressBar2.Value += 1
                End If
                ProgressBar2.Update()
                mithajt(4) = mithajt(4).Substring(4)
                Me.Update()
            End If
            ' Removing a PVAL token can empty the slot, so the length is checked before the next
            ' four characters are read.
            If Len(mithajt(4)) > 0 Then
                If (mithajt(4).Substring(0, 4)) = "PVA0" Then
                    ProgressBar2.Value = 0
                    ProgressBar2.Update()
                    mithajt(4) = mithajt(4).Substring(4)
                    Me.Update()
                End If
            End If
        End While
    End If
    ' This is the same token queue as slot 4, but it drives ProgressBar1.
    If Len(mithajt(5)) > 3 Then
        While mithajt(5) <> ""
            If (mithajt(5).Substring(0, 4)) = "PVAL" Then
                If ProgressBar1.Maximum > ProgressBar1.Value Then
                    ProgressBar1.Value += 1
                End If
                ProgressBar1.Update()
                mithajt(5) = mithajt(5).Substring(4)
                Me.Update()
            End If
            If mithajt(5) <> "" Then
                If (mithajt(5).Substring(0, 4)) = "PVA0" Then
                    ProgressBar1.Value = 0
                    ProgressBar1.Update()
                    mithajt(5) = mithajt(5).Substring(4)
                    Me.Update()
                End If
            End If
        End While
    End If
    If Len(mithajt(7)) > 3 Then
        If (mithajt(7).Substring(0, 3)) = "FO|" Then
            folyamat.Text = mithajt(7).Substring(3)
            mithajt(7) = ""
        End If
    End If
    ' Slot 6 only asks for a repaint, and it acts only on the exact text "UPD".
    If Len(mithajt(6)) > 2 Then
        If (mithajt(6)) = "UPD" Then
            mithajt(6) = ""
            Me.Update()
        End If
    End If
    ' "VEG" in slot 0 ends a run: it restores the icons, hides Panel5, re-enables the menus, group
    ' boxes and context menu, stops this timer, zeroes both bars and starts Timer2.
    If mithajt(0) = "VEG" Then
        Me.Icon = My.Resources.PD50
        folyamat.Text = ""
        Me.NotifyIcon1.Icon = My.Resources.PD50
        Me.Update()
        Panel5.Visible = False
        Me.Update()
        MenuStrip1.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        ContextMenuStrip1.Enabled = True
        Panel5.Visible = False
        ProgressTimer.Enabled = False
        ProgressBar1.Value = 0
        ProgressBar2.Value = 0
        mithajt(0) = ""
        Timer2.Enabled = True
    End If
    ' "VEGE" is the other end marker: it hides Panel4 instead of Panel5, clears the folder
    ' dialog's description and leaves both progress bars as they are.
    If mithajt(0) = "VEGE" Then
        Panel4.Visible = False
        Me.Icon = My.Resources.PD50
        NotifyIcon1.Icon = My.Resources.PD50
        Me.Update()
        FolderBrowserDialog1.Description = ""

        ProgressTimer.Enabled = False
        mithajt(0) = ""
        MenuStrip1.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        Timer2.Enabled = True
        ContextMenuStrip1.Enabled = True
    End If
    ' Slot 20 "VEG" finishes the packing started for fajlkuld: its bar P takes a last step, its
    ' controls come back (GroupBox3 follows CheckBox2), and TransferFiles then runs here on the UI
    ' thread before Timer2 restarts.
    If mithajt(20) = "VEG" Then
        mithajt(20) = ""
        ProgressTimer.Enabled = False
        fajlkuld.P.Value += 1
        fajlkuld.alulir.Text = "Készen van!"
        fajlkuld.Timer1.Enabled = True


        fajlkuld.Update()

        Me.Icon = My.Resources.PD50
        NotifyIcon1.Icon = My.Resources.PD50
        Me.Update()
        fajlkuld.GroupBox1.Enabled = True
        fajlkuld.GroupBox2.Enabled = True
        fajlkuld.GroupBox3.Enabled = fajlkuld.CheckBox2.Checked
        fajlkuld.GroupBox4.Enabled = True
        fajlkuld.Button1.Enabled = True
        Call TransferFiles()
        Timer2.Enabled = True
    End If
    ' Each tick that finds "FP" in slot 21 moves fajlkuld's bar by exactly one step.
    If mithajt(21) = "FP" Then
        mithajt(21) = ""
        fajlkuld.P.Value += 1
    End If

    ' "VVV" in slot 42 ends a sync download: Letoltott(k) is True for each entry k, from 1 to
    ' ReceivedCount, of kapfile.filek1 that was fetched.
    If mithajt(42) = "VVV" Then
        ProgressTimer.Enabled = False
        mithajt(42) = ""
        Dim k As Integer
        Dim torolt As Integer = 0
        For k = 1 To ReceivedCount
            If Letoltott(k) = True Then
                ' Names are appended to whatever LetoltottNevek already holds, as "name, ", and
                ' the trailing ", " is trimmed below. For example, with entries 1 and 3 of x, y, z
                ' fetched, the result is "x, z".
                LetoltottNevek = LetoltottNevek & kapfile.filek1(k) & ", "
            End If
        Next k
        If LetoltottNevek <> "" Then
            LetoltottNevek = LetoltottNevek.Substring(0, Len(LetoltottNevek) - 2)
        End If
        ' The list of fetched files is shown only while jelez is below 3.
        If LetoltottNevek <> "" And jelez < 3 Then
            lfmutat("A szinkronizálás a következő fájlokat töltötte le: " & LetoltottNevek)
        End If
        ' Each Remove shifts later entries down by one, so the count of earlier removals is
        ' subtracted from the index. With x, y, z and entries 1 and 3 fetched, Remove(1) leaves y,
        ' z, then Remove(3-1=2) leaves y.
        For k = 1 To ReceivedCount
            If Letoltott(k) = True Then
                kapfile.filek1.Remove(k - torolt)
                torolt = torolt + 1
            End If
        Next k
        ' Entries that were not fetched are listed again in kapfile, which is shown as a modal
        ' dialog with both checkboxes cleared.
        If kapfile.filek1.Count > 0 Then
            kapfile.ListBox1.Items.Clear()
            kapfile.CheckBox2.Checked = False
            kapfile.CheckBox1.Checked = False
            kapfile.Button1.Enabled = True
            kapfile.hozzaad()
            kapfile.ShowDialog()
            kapfile.Focus()
        End If

    End If
End Sub
    ''' <summary>
    ''' Each item selected in fajlkuld.ListBox1 names a remote file "kuldve&lt;item&gt;.skr". That
    ''' file is downloaded, its first line is read, the local copy is rewritten with one record
    ''' appended, the copy is uploaded back and then deleted. Which of three transports is used
    ''' depends on FirstToken and Message.
    ''' </summary>
    Private Sub TransferFiles()

        If My.Computer.Network.IsAvailable = True Then
            Dim bb, bb2 As String
            ' An empty FirstToken selects the built-in FTP account; otherwise FirstToken is the
            ' host for the FTP or SFTP branch below.
            If FirstToken = "" Then


                For i = 1 To fajlkuld.ListBox1.SelectedItems.Count
                    'LETÖLTÉS
                    My.Computer.Network.DownloadFile("ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "", "", False, 100000, True)

                    'KIÍRÁS
                    filename = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr"
                    filenum = FreeFile()
                    FileOpen(filenum, filename, OpenMode.Input)
                    ' Only the first line is kept, so the records build up on one line: "A<>"
                    ' becomes "A<>" followed by the current time, "|", mittoltfel and "<>".
                    bb = LineInput(filenum)
                    FileClose(filenum)

                    filename = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr"
                    filenum = FreeFile()
                    FileOpen(filenum, filename, OpenMode.Output)
                    PrintLine(filenum, bb & DateTime.Now & "|" & mittoltfel & "<>")
                    FileClose(filenum)

                    'FEL
                    My.Computer.Network.UploadFile("C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "", "", False, 100000)

                    'TÖRLÉS
                    My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr")
                Next
            Else
                ' Here the FTP address is built as user:password@host followed by FtpPathPart and
                ' the file name.
                If Message = "FTP" Then
                    For i = 1 To fajlkuld.ListBox1.SelectedItems.Count
                        'LETÖLTÉS
                        My.Computer.Network.DownloadFile("ftp://" & FtpUser & ":" & FtpPassword & "@" & FirstToken & FtpPathPart & "/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "", "", False, 100000, True)

                        'KIÍRÁS
                        filename = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr"
                        filenum = FreeFile()
                        FileOpen(filenum, filename, OpenMode.Input)
                        bb2 = LineInput(filenum)
                        FileClose(filenum)

                        filename = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr"
                        filenum = FreeFile()
                        FileOpen(filenum, filename, OpenMode.Output)
                        PrintLine(filenum, bb2 & DateTime.Now & "|" & mittoltfel & "<>")
                        FileClose(filenum)
' Once this runs, any later error in the procedure, including errors in later passes of the loop,
' jumps to L0. L0 shows the message and ends the sub, and items not yet processed are left
' untouched.
On Error GoTo L0
                        'FEL
                        My.Computer.Network.UploadFile("C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "ftp://" & FtpUser & ":" & FtpPassword & "@" & FirstToken & FtpPathPart & "/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", "", "", False, 100000)

                        'TÖRLÉS
                        My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr")
                    Next
                Else
                    ' A single SFTP session serves the whole loop, using FirstToken as the host
                    ' and FtpPathPart as the remote folder.
                    Dim connParams As New Jscape.Ssh.SshParameters(FirstToken, FtpUser, FtpPassword)
                    Dim sftpClient As New Jscape.Sftp.Sftp(connParams)
                    sftpClient.LicenseKey = "<LICENSE_KEY>"
                    sftpClient.Connect()

                    For i = 1 To fajlkuld.ListBox1.SelectedItems.Count

                        'LETÖLTÉS, fileok letoltese a megfelelo konyvtarakba
                        sftpClient.Download("C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", FtpPathPart & "/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr")


                        'KIÍRÁS
                        filename = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr"
                        filenum = FreeFile()
                        FileOpen(filenum, filename, OpenMode.Input)

                        bb2 = LineInput(filenum)
                        FileClose(filenum)


                        filename = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr"
                        filenum = FreeFile()
                        FileOpen(filenum, filename, OpenMode.Output)
                        PrintLine(filenum, bb2 & DateTime.Now & "|" & mittoltfel & "<>")
                        FileClose(filenum)
' As in the FTP branch, errors from here on go to L0.
On Error GoTo L0
                        'FEL
                        sftpClient.Upload("C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr", FtpPathPart & "/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr")


                        'TÖRLÉS
                        My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/kuldve" & fajlkuld.ListBox1.SelectedItems(i - 1) & ".skr")

                    Next i
                    sftpClient.Disconnect()
                End If
            End If
        Else
            ' Without a network connection nothing is transferred, and only this message appears.
            MsgBox("Csatlakozzon az internethez!", MsgBoxStyle.Critical)

        End If
        ' Exit Sub keeps the normal path from falling through into the error message at L0.
        Exit Sub
L0:
        MsgBox("Hibás adatok!", MsgBoxStyle.Critical)


    End Sub
    ''' <summary>
    ''' This runs on Worker5's thread and passes e.Argument unchanged to CopyTaskAndProgramFiles.
    ''' </summary>
    Private Sub BW5_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker5.DoWork
        Call CopyTaskAndProgramFiles(e.Argument)
    End Sub
    ''' <summary>
    ''' becsomagol runs on UpdateWorker's thread and takes no argument.
    ''' </summary>
    Private Sub BW6_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles UpdateWorker.DoWork
        Call becsomagol()
    End Sub
    ''' <summary>
    ''' The send of fajlkuld: packs into the program's own folder and uploads; e.Argument holds
    ''' becsomagol1's three switches.
    ''' </summary>
    Private Sub BW7_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker7.DoWork
        ' filename is a form-level field, and TransferFiles also reassigns it for each .skr path.
        filename = "C:/Program Files/zenmevex/Szinkronizalas"
        Call becsomagol1(e.Argument(0), e.Argument(1), e.Argument(2))
    End Sub

End Class
