''' <summary>
''' A new account. TextBox1 = user, TextBox2 and TextBox3 = its password twice; CheckBox1 (own
''' FTP) or CheckBox2 (own SFTP) with TextBox4 = server, TextBox6 = its user, TextBox5 = its
''' password, TextBox7 = the folder for the accounts; with neither, the maker's server. The account
''' is "user.skr" holding its password, with "kuldveuser.skr", the list of files sent to the user.
''' </summary>
Public Class ujfelhasznalo

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim m, k As String
        Dim c As Double
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox("Adja meg a felhasználónevet és a jelszót!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBox2.Text <> TextBox3.Text Then
            MsgBox("A két jelszó nem egyezik!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Button2.Enabled = False
        m = "C:/Program Files/zenmevex/Szinkronizalas/" & TextBox1.Text & ".skr"
        k = "C:/Program Files/zenmevex/Szinkronizalas/kuldve" & TextBox1.Text & ".skr"
        c = FreeFile()
        FileOpen(c, m, OpenMode.Output)
        PrintLine(c, TextBox2.Text)
        FileClose(c)
        c = FreeFile()
        FileOpen(c, k, OpenMode.Output)
        PrintLine(c, "")
        FileClose(c)

        If CheckBox2.Checked = True Then
            ' The folder may be there already.
            On Error Resume Next
            Form1.mappanyit(TextBox4.Text, TextBox6.Text, TextBox5.Text, TextBox7.Text)
        End If
        On Error GoTo hibs
        If CheckBox1.Checked = True Then
            My.Computer.Network.UploadFile(m, "ftp://" & TextBox6.Text & ":" & TextBox5.Text & "@" & TextBox4.Text & TextBox7.Text & "/" & TextBox1.Text & ".skr", "", "", False, 100000)
            My.Computer.Network.UploadFile(k, "ftp://" & TextBox6.Text & ":" & TextBox5.Text & "@" & TextBox4.Text & TextBox7.Text & "/kuldve" & TextBox1.Text & ".skr", "", "", False, 100000)
        ElseIf CheckBox2.Checked = True Then
            Form1.sfeltolt(TextBox4.Text, TextBox6.Text, TextBox5.Text, m, TextBox7.Text & "/" & TextBox1.Text & ".skr")
            Form1.sfeltolt(TextBox4.Text, TextBox6.Text, TextBox5.Text, k, TextBox7.Text & "/kuldve" & TextBox1.Text & ".skr")
        Else
            My.Computer.Network.UploadFile(m, "ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/" & TextBox1.Text & ".skr", "", "", False, 100000)
            My.Computer.Network.UploadFile(k, "ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/kuldve" & TextBox1.Text & ".skr", "", "", False, 100000)
        End If
        My.Computer.FileSystem.DeleteFile(m)
        My.Computer.FileSystem.DeleteFile(k)
        Me.Close()
        Exit Sub
hibs:
        My.Computer.FileSystem.DeleteFile(m)
        My.Computer.FileSystem.DeleteFile(k)
        Button2.Enabled = True
        MsgBox("Hiba: Ön valószínűleg rossz adatokat adott meg!" & vbCrLf & "Kérem próbálja újra!", MsgBoxStyle.Critical)
    End Sub
End Class
