''' <summary>
''' Deletes the logged-in user's account ("user.skr" and "kuldveuser.skr") from its server once
''' its password is given in TextBox2, and logs out.
''' </summary>
Public Class tor

    ''' <summary>The running main window, as in Form5.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fo As Form1 = foablak()
        Dim c As Double
        ' Both checks run before any network call, so failing either of them leaves the servers
        ' and the login untouched.
        If fo.felhasznalonev = "" Then
            MsgBox("Nincs bejelentkezve!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBox2.Text <> fo.Password Then
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Any error in the deletions jumps to hibs and skips the logout below. If the first delete
        ' succeeds and the second fails, the first file stays deleted.
        On Error GoTo hibs
        ' An empty FirstToken selects the built-in server with fixed credentials, Message "FTP"
        ' selects an own FTP server, and any other value goes through fo.storol. For user "anna"
        ' with FtpPathPart "/h7fiok", the paths are "/h7fiok/anna.skr" and
        ' "/h7fiok/kuldveanna.skr".
        If fo.FirstToken = "" Then
            ftptorol("ftp.example/Szinkronizalas/" & fo.felhasznalonev & ".skr", "zenmevex", "<PASSWORD>")
            ftptorol("ftp.example/Szinkronizalas/kuldve" & fo.felhasznalonev & ".skr", "zenmevex", "<PASSWORD>")
        ElseIf fo.Message = "FTP" Then
            ftptorol(fo.FirstToken & fo.FtpPathPart & "/" & fo.felhasznalonev & ".skr", fo.FtpUser, fo.FtpPassword)
            ftptorol(fo.FirstToken & fo.FtpPathPart & "/kuldve" & fo.felhasznalonev & ".skr", fo.FtpUser, fo.FtpPassword)
        Else
            fo.storol(fo.FirstToken, fo.FtpUser, fo.FtpPassword, fo.FtpPathPart & "/" & fo.felhasznalonev & ".skr")
            fo.storol(fo.FirstToken, fo.FtpUser, fo.FtpPassword, fo.FtpPathPart & "/kuldve" & fo.felhasznalonev & ".skr")
        End If
        ' This turns the handler off so that errors in the local logout are not reported as bad
        ' input.
        On Error GoTo 0

        fo.felhasznalonev = ""
        fo.Password = ""
        fo.AubejMenuItem.Checked = False
        fo.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        c = FreeFile()
        ' Overwriting the saved-login file with one empty line removes the stored credentials, so
        ' the next start does not log this account in.
        FileOpen(c, "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr", OpenMode.Output)
        PrintLine(c, "")
        FileClose(c)
        Me.Close()
        ' Without this exit, the success path would fall through into the error message.
        Exit Sub
hibs:
        MsgBox("Hiba: Ön valószínűleg rossz adatokat adott meg!" & vbCrLf & "Kérem próbálja újra!", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>Deletes a file on an FTP server (hely: server and path without "ftp://").</summary>
    Private Sub ftptorol(ByVal hely As String, ByVal fn As String, ByVal jelsz As String)
        Dim keres As System.Net.FtpWebRequest = System.Net.WebRequest.Create("ftp://" & hely)
        keres.Credentials = New System.Net.NetworkCredential(fn, jelsz)
        keres.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
        ' The request is sent only here. A server refusal raises an exception, which propagates to
        ' the caller's hibs handler.
        keres.GetResponse().Close()
    End Sub
End Class
