''' <summary>
''' The login. TextBox1 = user, TextBox2 = password, CheckBox1 = log in automatically at start;
''' CheckBox2 (own FTP) or CheckBox3 (own SFTP) with TextBox3 = server, TextBox5 = its user,
''' TextBox4 = its password, TextBox6 = the folder holding the accounts; with neither, the account
''' is on the maker's server. The account's file "user.skr" holds its password.
''' </summary>
Public Class bejelentkez

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fo As Form1 = foablak()
        Dim uzenet As String
        Dim m As String
        Dim s As String
        Dim c As Double
        If CheckBox2.Checked = True Then
            uzenet = "FTP"
        ElseIf CheckBox3.Checked = True Then
            uzenet = "SFTP"
        Else
            uzenet = ""
        End If
        m = "C:/Program Files/zenmevex/Szinkronizalas/" & TextBox1.Text & ".skr"
        Button2.Enabled = False
        On Error GoTo hibs

        If uzenet = "" Then
            My.Computer.Network.DownloadFile("ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/" & TextBox1.Text & ".skr", m, "", "", False, 100000, True)
        ElseIf uzenet = "FTP" Then
            My.Computer.Network.DownloadFile("ftp://" & TextBox5.Text & ":" & TextBox4.Text & "@" & TextBox3.Text & TextBox6.Text & "/" & TextBox1.Text & ".skr", m, "", "", False, 100000, True)
        Else
            fo.sleltolt(TextBox3.Text, TextBox5.Text, TextBox4.Text, TextBox6.Text & "/" & TextBox1.Text & ".skr", m)
        End If
        c = FreeFile()
        FileOpen(c, m, OpenMode.Input)
        s = LineInput(c)
        FileClose(c)
        My.Computer.FileSystem.DeleteFile(m)
        On Error GoTo 0
        If s <> TextBox2.Text Then
            Button2.Enabled = True
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        fo.felhasznalonev = TextBox1.Text
        fo.Password = TextBox2.Text
        fo.Message = uzenet
        If uzenet = "" Then
            fo.FirstToken = ""
        Else
            fo.FirstToken = TextBox3.Text
        End If
        fo.FtpUser = TextBox5.Text
        fo.FtpPassword = TextBox4.Text
        fo.FtpPathPart = TextBox6.Text

        c = FreeFile()
        FileOpen(c, "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr", OpenMode.Output)
        If CheckBox1.Checked = False Then
            PrintLine(c, "")
        ElseIf uzenet = "" Then
            PrintLine(c, fo.felhasznalonev & "<>" & fo.Password & "<>" & "normal" & "<>")
        Else
            PrintLine(c, fo.felhasznalonev & "<>" & fo.Password & "<>" & fo.Message & "<>" & fo.FirstToken & "<>" & fo.FtpPassword & "<>" & fo.FtpUser & "<>" & fo.FtpPathPart & "<>")
        End If
        FileClose(c)

        ' Shown from STARTING the main window is another thread's: its START timer shows the
        ' login there (star(1)); from a menu that timer has stopped, and the login is shown here.
        If fo.InvokeRequired = True Then
            If CheckBox1.Checked = True Then fo.star(1) = "egyes"
        Else
            fo.AubejMenuItem.Checked = CheckBox1.Checked
            fo.Text = "Szinkronizálás  -  Bejelentkezve: " & fo.felhasznalonev
        End If
        Me.Close()
        Exit Sub
hibs:
        If My.Computer.FileSystem.FileExists(m) Then
            My.Computer.FileSystem.DeleteFile(m)
        End If
        Button2.Enabled = True
        MsgBox("Hibás felhasználónév!", MsgBoxStyle.Critical)
    End Sub
End Class
