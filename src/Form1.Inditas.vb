Imports System.Collections
Imports Jscape.Ssh.Vt

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fourth value read by NextToken in FetchRemoteSettings and VerifyLocalLogin. The FTP URL puts
    ''' it right after the host with no separator, so a value such as "/backup" fetches
    ''' host/backup/&lt;name&gt;.skr. It needs a leading slash, or must be empty, for the URL to
    ''' stay well formed.
    ''' </summary>
    Public FtpPathPart As String

    ''' <summary>
    ''' Writes a fresh default settings record to hova. It then points the mail and browser entries
    ''' at the current Windows user's profile folders and, if no own-account file exists yet, asks
    ''' for an account. Form1_Load calls it when the settings cannot be loaded.
    ''' </summary>
    Private Sub ment1(ByVal hova As String)


        ' The five format items act as a single choice here: Zip is ticked and every other item is
        ' cleared.
        Me.ZipMenuItem.Checked = True
        Me.SevenZipMenuItem.Checked = False
        Me.GzipMenuItem.Checked = False
        Me.Bzip2MenuItem.Checked = False
        Me.TarMenuItem.Checked = False

        ' The record is one line of "<>"-separated fields that betolt reads back. The four profile
        ' paths in it are replaced below for the current user when the matching program names are
        ' present.
        buffer = "0<>0<>1<>2<>0<>1<>" + "True<>False<>False<>False<>False<>1<><><><><><><><><><><><><><><><>True<>True<>True<><><><>9<>*.exe<>False<>*.doc;*.docx;*.xls;*.xlsx;<>False<>*.pdf<>True<>*.tex;*.bib;*.dvi;<>False<>*.bib<>False<>*.tex<>False<>*.jpg<>False<>*.dvi<>False<>*.txt<>False<>False<>1<>1. feladat<>True<>4<>Outlook Express<>False<>Outlook<>False<>Mozilla Firefox<>False<>Internet Explorer<>False<><>_<>1. kicsomagolás<>_C:/Documents and Settings/Sample User/Local Settings/Application Data/Identities¤<>C:/Documents and Settings/Sample User/Local Settings/Application Data/Microsoft/Outlook¤<>C:/Documents and Settings/Sample User/Application Data/Mozilla¤<>C:/Documents and Settings/Sample User/Favorites¤<>_Naponta<>False<>12<>0<><><>*.*;<>True<><>;<><><><>1<>Óránként<>False<>False<>"
        filename = hova
        filenum = FreeFile()
        ' OpenMode.Output truncates an existing file, so any earlier settings at hova are
        ' discarded.
        FileOpen(filenum, filename, OpenMode.Output)
        PrintLine(filenum, buffer)
        FileClose(filenum)

        Dim na As String
        na = My.User.Name

        While na.Substring(0, 1) <> "\"
            na = na.Substring(1)
        End While
        na = na.Substring(1)
        ' betolt and SaveState use the fixed settings path, not hova, so the profile paths land in
        ' the file just written only when hova is that same path, as it is from Form1_Load. Each
        ' rebuilt entry keeps the trailing ¤ used by the default record.
        Me.betolt("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
        ' PathItems(1) to (4) come from betolt. An entry is rewritten only if that slot still
        ' holds the expected program name.
        If PathItems(1) = "Outlook Express" Then
            Me.szinkprogram(1) = "C:/Documents and Settings/" & na & "/Local Settings/Application Data/Identities¤"
        End If
        If PathItems(2) = "Outlook" Then
            Me.szinkprogram(2) = "C:/Documents and Settings/" & na & "/Local Settings/Application Data/Microsoft/Outlook¤"
        End If
        If PathItems(3) = "Mozilla Firefox" Then
            Me.szinkprogram(3) = "C:/Documents and Settings/" & na & "/Application Data/Mozilla¤"
        End If
        If PathItems(4) = "Internet Explorer" Then
            szinkprogram(4) = "C:/Documents and Settings/" & na & "/Favorites¤"
        End If
        Me.SaveState("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")


        ' Without the own-account file, the account dialog opens with every field cleared and
        ' Button2 enabled. ShowDialog blocks until the dialog closes.
        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr") = False Then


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
        End If

    End Sub
    ''' <summary>
    ''' Decides whether a scheduled run has come due since lastmentdate and, if so, shows Form8
    ''' modally. lastmentdate holds the date of the last due run as written by UpdateLastRunDate, so
    ''' the comparison is by calendar day only. An empty value always triggers the prompt.
    ''' </summary>
    Private Sub ellenoriz()
        Dim ido As Double
        If lastmentdate <> "" Then
            Dim hatralevo As String
            Dim resz As String
            ' Parsing expects the text "year. month. day. hour:minute". Each loop collects
            ' characters up to the next separator, and Substring throws if a separator is missing.
            hatralevo = lastmentdate
            resz = ""
            While hatralevo.Substring(0, 1) <> "."
                resz = resz + hatralevo.Substring(0, 1)
                hatralevo = hatralevo.Substring(1)
            End While
            hatralevo = hatralevo.Substring(1)
            YearValue = resz
            resz = ""
            While hatralevo.Substring(0, 1) <> "."
                resz = resz + hatralevo.Substring(0, 1)
                hatralevo = hatralevo.Substring(1)
            End While
            hatralevo = hatralevo.Substring(1)
            MonthValue = resz
            resz = ""
            While hatralevo.Substring(0, 1) <> "."
                resz = resz + hatralevo.Substring(0, 1)
                hatralevo = hatralevo.Substring(1)
            End While
            hatralevo = hatralevo.Substring(1)

            ' After the day's dot, one more character (the separator before the hour) is skipped.
            ' The hour then runs to the colon, and the remaining minutes go into Pause.
            hatralevo = hatralevo.Substring(1)
            DayValue = resz
            resz = ""
            While hatralevo.Substring(0, 1) <> ":"
                resz = resz + hatralevo.Substring(0, 1)
                hatralevo = hatralevo.Substring(1)
            End While
            hatralevo = hatralevo.Substring(1)
            Hour = resz
            Pause = hatralevo



            ' The last due day is today once today's Hours:perc has passed, else yesterday.
            If idozit = "Naponta" Then
                If DateTime.Now.Hour < Hours Then ido = 1
                ' In a single-line If the Else binds to the inner test. So at the due hour ido is
                ' 1 before minute perc and 0 from that minute on.
                If DateTime.Now.Hour = Hours Then If DateTime.Now.Minute < perc Then ido = 1 Else ido = 0
                If DateTime.Now.Hour > Hours Then ido = 0
            End If
            ' For weekly schedules ido is the number of days back to the last scheduled weekday
            ' before today, and 7 on that weekday itself, so today never counts. DayOfWeek runs
            ' from 0 for Sunday to 6 for Saturday. For example, Hétfőnként on a Wednesday (3)
            ' gives ido = 2, the Monday just gone. The time of day is not consulted, and an idozit
            ' matching no branch leaves ido at 0, meaning today.
            If idozit = "Hétfőnként" Then
                Select Case DateTime.Now.DayOfWeek
                    Case 1 : ido = 7
                    Case 2 : ido = 1
                    Case 3 : ido = 2
                    Case 4 : ido = 3
                    Case 5 : ido = 4
                    Case 6 : ido = 5
                    Case 0 : ido = 6
                End Select
            End If
            If idozit = "Keddenként" Then
                Select Case DateTime.Now.DayOfWeek
                    Case 1 : ido = 6
                    Case 2 : ido = 7
                    Case 3 : ido = 1
                    Case 4 : ido = 2
                    Case 5 : ido = 3
                    Case 6 : ido = 4
                    Case 0 : ido = 5
                End Select
            End If
            If idozit = "Szerdánként" Then
                Select Case DateTime.Now.DayOfWeek
                    Case 1 : ido = 5
                    Case 2 : ido = 6
                    Case 3 : ido = 7
                    Case 4 : ido = 1
                    Case 5 : ido = 2
                    Case 6 : ido = 3
                    Case 0 : ido = 4
                End Select
            End If
            If idozit = "Csütörtökönként" Then
                Select Case DateTime.Now.DayOfWeek
                    Case 1 : ido = 4
                    Case 2 : ido = 5
                    Case 3 : ido = 6
                    Case 4 : ido = 7
                    Case 5 : ido = 1
                    Case 6 : ido = 2
                    Case 0 : ido = 3
                End Select
            End If
            If idozit = "Péntekenként" Then
                Select Case DateTime.Now.DayOfWeek
                    Case 1 : ido = 3
                    Case 2 : ido = 4
                    Case 3 : ido = 5
                    Case 4 : ido = 6
                    Case 5 : ido = 7
                    Case 6 : ido = 1
                    Case 0 : ido = 2
                End Select
            End If
            If idozit = "Szombatonként" Then
                Select Case DateTime.Now.DayOfWeek
                    Case 1 : ido = 2
                    Case 2 : ido = 3
                    Case 3 : ido = 4
                    Case 4 : ido = 5
                    Case 5 : ido = 6
                    Case 6 : ido = 7
                    Case 0 : ido = 1
                End Select
            End If
            If idozit = "Vasárnaponként" Then
                Select Case DateTime.Now.DayOfWeek
                    Case 1 : ido = 1
                    Case 2 : ido = 2
                    Case 3 : ido = 3
                    Case 4 : ido = 4
                    Case 5 : ido = 5
                    Case 6 : ido = 6
                    Case 0 : ido = 7
                End Select
            End If

            ' The Date becomes text in the current culture and is cut apart with the same dot
            ' loops as above. This only works when that culture writes dates as year. month. day.
            hatralevo = DateTime.Now.AddDays(-ido)
            resz = ""
            While hatralevo.Substring(0, 1) <> "."
                resz = resz + hatralevo.Substring(0, 1)
                hatralevo = hatralevo.Substring(1)
            End While
            hatralevo = hatralevo.Substring(1)
            YearValueSecond = resz
            resz = ""
            While hatralevo.Substring(0, 1) <> "."
                resz = resz + hatralevo.Substring(0, 1)
                hatralevo = hatralevo.Substring(1)
            End While
            hatralevo = hatralevo.Substring(1)
            MonthValueSecond = resz
            resz = ""
            While hatralevo.Substring(0, 1) <> "."
                resz = resz + hatralevo.Substring(0, 1)
                hatralevo = hatralevo.Substring(1)
            End While
            hatralevo = hatralevo.Substring(1)
            hatralevo = hatralevo.Substring(1)
            DayValueSecond = resz

            ' Any difference in year, month or day means a due day has passed since the last
            ' recorded one. For example, daily at 12:00 with stored day 5: at 13:00 on day 6 ido
            ' is 0, the computed day is 6, 6 differs from 5, and the prompt opens.
            If YearValueSecond <> YearValue Or MonthValueSecond <> MonthValue Or DayValueSecond <> DayValue Then

                ' megjelenit is switched off before the modal Form8. Form8 signals a requested run
                ' by setting IsManual, which is reset to False just before it opens.
                Me.megjelenit.Enabled = False
                Me.IsManual = False
                Form8.ShowDialog()

                ' Invoke runs idozmasol synchronously on the thread that owns the form's handle.
                ' UpdateLastRunDate then records the current due day whether or not the run was
                ' taken, so the prompt does not return until the next due day.
                If Me.IsManual = True Then Me.Invoke(New MethodInvoker(AddressOf Me.idozmasol))
                UpdateLastRunDate()

            End If
        Else
            Me.megjelenit.Enabled = False
            Me.IsManual = False
            Form8.ShowDialog()

            If Me.IsManual = True Then Me.Invoke(New MethodInvoker(AddressOf Me.idozmasol))
            UpdateLastRunDate()

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the same due-day offset as ellenoriz and stores that day as lastmentdate, in the
    ''' current culture's text format.
    ''' </summary>
    Private Sub UpdateLastRunDate()
        Dim ido As Double

        If idozit = "Naponta" Then
            If DateTime.Now.Hour < Hours Then ido = 1
            If DateTime.Now.Hour = Hours Then If DateTime.Now.Minute < perc Then ido = 1 Else ido = 0
            If DateTime.Now.Hour > Hours Then ido = 0
        End If
        If idozit = "Hétfőnként" Then
            Select Case DateTime.Now.DayOfWeek
                Case 1 : ido = 7
                Case 2 : ido = 1
                Case 3 : ido = 2
                Case 4 : ido = 3
                Case 5 : ido = 4
                Case 6 : ido = 5
                Case 0 : ido = 6
            End Select
        End If
        If idozit = "Keddenként" Then
            Select Case DateTime.Now.DayOfWeek
                Case 1 : ido = 6
                Case 2 : ido = 7

                Case 3 : ido = 1
                Case 4 : ido = 2
                Case 5 : ido = 3
                Case 6 : ido = 4
                Case 0 : ido = 5
            End Select
        End If
        If idozit = "Szerdánként" Then
            Select Case DateTime.Now.DayOfWeek
                Case 1 : ido = 5
                Case 2 : ido = 6
                Case 3 : ido = 7
                Case 4 : ido = 1
                Case 5 : ido = 2
                Case 6 : ido = 3
                Case 0 : ido = 4
            End Select
        End If
        If idozit = "Csütörtökönként" Then
            Select Case DateTime.Now.DayOfWeek
                Case 1 : ido = 4
                Case 2 : ido = 5
                Case 3 : ido = 6
                Case 4 : ido = 7
                Case 5 : ido = 1
                Case 6 : ido = 2
                Case 0 : ido = 3
            End Select
        End If
        If idozit = "Péntekenként" Then
            Select Case DateTime.Now.DayOfWeek
                Case 1 : ido = 3
                Case 2 : ido = 4
                Case 3 : ido = 5
                Case 4 : ido = 6
                Case 5 : ido = 7
                Case 6 : ido = 1
                Case 0 : ido = 2
            End Select
        End If
        If idozit = "Szombatonként" Then
            Select Case DateTime.Now.DayOfWeek
                Case 1 : ido = 2
                Case 2 : ido = 3
                Case 3 : ido = 4
                Case 4 : ido = 5
                Case 5 : ido = 6
                Case 6 : ido = 7
                Case 0 : ido = 1
            End Select
        End If
        If idozit = "Vasárnaponként" Then
            Select Case DateTime.Now.DayOfWeek
                Case 1 : ido = 1
                Case 2 : ido = 2
                Case 3 : ido = 3
                Case 4 : ido = 4
                Case 5 : ido = 5
                Case 6 : ido = 6
                Case 0 : ido = 7
            End Select
        End If


        lastmentdate = DateTime.Now.AddDays(-ido)
        ' Drops the last three characters, the ":ss" seconds, so the text ends in hour:minute as
        ' ellenoriz expects. For example, "… 14:30:05" becomes "… 14:30".
        lastmentdate = lastmentdate.Substring(0, Len(lastmentdate) - 3)
    End Sub
    ''' <summary>
    ''' Starts the form fully transparent with megjelenit enabled, sets up the tray icon, then loads
    ''' the settings. A failed load runs first-time setup instead.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FadeOpacity = 0
        Me.Opacity = FadeOpacity
        Me.megjelenit.Enabled = True
        Me.Update()
        IsMs = True

        Me.NotifyIcon1.Icon = Me.Icon
        Me.NotifyIcon1.Visible = True
        Me.NotifyIcon1.Text = "Szinkronizálás"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1

        ' Any error raised by betolt or RunWorkerAsync jumps to hiba. On success the STARTING
        ' worker is started and the handler is skipped.
        On Error GoTo hiba
        betolt("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
        Me.mindigUjabbnal = False
        Me.STARTING.RunWorkerAsync()
        Exit Sub

hiba:


        ' The folder is created before ment1 writes into it, because FileOpen does not create
        ' missing folders.
        If My.Computer.FileSystem.DirectoryExists("C:/Program Files/zenmevex/Szinkronizalas") = False Then
            MkDir("C:/Program Files/zenmevex/Szinkronizalas")
        End If

        ment1("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")

        ' With a network connection, the version file, updater and shortcut are downloaded and the
        ' updater is launched. End then stops this process at once, so the code below runs only
        ' when offline.
        If My.Computer.Network.IsAvailable = True Then



            letolt("http://zenmevex.example/Szinkronizalas/version.txt", "C:/Program Files/zenmevex/Szinkronizalas/version.txt")
            letolt("http://zenmevex.example/Szinkronizalas/Update.exe", "C:/Program Files/zenmevex/Szinkronizalas/Update.exe")
            letolt("http://zenmevex.example/Szinkronizalas/Szinkronizalas.lnk", "C:/Program Files/zenmevex/Szinkronizalas/Szinkronizalas.lnk")
            Shell("C:/Program Files/zenmevex/Szinkronizalas/Update.exe")
            End

        End If
        ' Offline, the freshly written defaults are loaded and the title shows felhasznalonev, or
        ' that nobody is logged in. STARTING is not started on this path.
        betolt("C:/Program Files/zenmevex/Szinkronizalas/szinkronizal.skr")
        Me.mindigUjabbnal = False
        If felhasznalonev <> "" Then
            Me.Text = "Szinkronizálás  -  " & "Bejelentkezve: " & felhasznalonev
        Else
            Me.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        End If
    End Sub

    ''' <summary>
    ''' Checks EnteredUserName and Password against an account file on the FTP server described by
    ''' four NextToken values; the file's first line must equal Password. On success star(1) becomes
    ''' "egyes" and felhasznalonev is set. On a recognised failure star(1) becomes "kettes", the
    ''' own-account file is emptied and a message is shown.
    ''' </summary>
    Private Sub FetchRemoteSettings()
        ' NextToken is read in the fixed order host, password, user, path, and changing the order
        ' swaps the URL parts. These reads come before On Error, so a failure in them is not
        ' handled here.
        Me.FirstToken = NextToken()
        Me.FtpPassword = NextToken()
        Me.FtpUser = NextToken()
        Me.FtpPathPart = NextToken()
        On Error GoTo hiba

        ' User and password travel inside the URL, so empty credentials are passed. There is no
        ' progress UI, the timeout is 100 000 ms, and an existing local file is overwritten.
        My.Computer.Network.DownloadFile("ftp://" + FtpUser + ":" + FtpPassword + "@" + FirstToken + FtpPathPart + "/" + EnteredUserName + ".skr", "C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr", "", "", False, 100000, True)

        Dim filename As String
        filename = "C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr"
        Dim s As String
        Dim filenum As String
        filenum = FreeFile()
        FileOpen(filenum, filename, OpenMode.Input)
        s = LineInput(filenum)
        FileClose(filenum)

        ' The downloaded copy is deleted once its first line has been read, so only the comparison
        ' result remains.
        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr") Then
            My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr")
        End If
        If s = Password Then

            Me.star(1) = "egyes"
            Me.felhasznalonev = EnteredUserName
        Else


            Me.star(1) = "kettes"
            ' The own-account file's content is replaced by a single empty line. "A jelszó hibás!"
            ' tells the user the password is wrong.
            Dim filenum1 As Double
            Dim filename1 As String
            filename1 = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
            filenum1 = FreeFile()
            FileOpen(filenum1, filename1, OpenMode.Output)
            PrintLine(filenum1, "")
            FileClose(filenum1)
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical, Nothing)

        End If


        Exit Sub
hiba:

        ' Errors are told apart by their exact message text, which must match the Hungarian
        ' framework wording. The FTP 550 file-unavailable reply is reported as a wrong username,
        ' and a message beginning "A távoli név" as wrong FTP details. Any other error changes
        ' neither star(1) nor the files and shows nothing.
        If Err.Description = "A távoli kiszolgáló a következő hibát küldte vissza: (550) Nem használható a fájl (pl. nem található a fájl, nem férhető hozzá)." Then
            Me.star(1) = "kettes"
            Dim filenum1 As Double
            Dim filename1 As String
            filename1 = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
            filenum1 = FreeFile()
            FileOpen(filenum1, filename1, OpenMode.Output)
            PrintLine(filenum1, "")
            FileClose(filenum1)
            MsgBox("Hibás felhasználónév!", MsgBoxStyle.Critical, Nothing)
        End If
        If Err.Description.Substring(0, 12) = "A távoli név" Then
            Me.star(1) = "kettes"
            Dim filenum1 As Double
            Dim filename1 As String
            filename1 = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
            filenum1 = FreeFile()
            FileOpen(filenum1, filename1, OpenMode.Output)
            PrintLine(filenum1, "")
            FileClose(filenum1)
            MsgBox("Hibás FTP-adatok!", MsgBoxStyle.Critical, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The auto-login of a "normal" account: its file on the maker's server holds the password.
    ''' Any failure to fetch it is taken as an unknown user.
    ''' </summary>
    Private Sub VerifyRemoteLogin()
        ' Unlike FetchRemoteSettings, every error here, whether network, file or read, is reported
        ' as a wrong username.
        On Error GoTo hiba

        ' Host, folder and login are fixed in the URL, so only EnteredUserName varies. The copy is
        ' read and deleted as in FetchRemoteSettings.
        My.Computer.Network.DownloadFile("ftp://zenmevex:<PASSWORD>@ftp.example/Szinkronizalas/" + EnteredUserName + ".skr", "C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr", "", "", False, 100000, True)

        Dim filename As String
        filename = "C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr"
        Dim s As String
        Dim filenum As String
        filenum = FreeFile()
        FileOpen(filenum, filename, OpenMode.Input)
        s = LineInput(filenum)
        FileClose(filenum)

        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr") Then
            My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr")
        End If
        If s = Password Then

            Me.star(1) = "egyes"
            Me.felhasznalonev = EnteredUserName
        Else


            Me.star(1) = "kettes"
            Dim filenum1 As Double
            Dim filename1 As String
            filename1 = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
            filenum1 = FreeFile()
            FileOpen(filenum1, filename1, OpenMode.Output)
            PrintLine(filenum1, "")
            FileClose(filenum1)
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical, Nothing)

        End If


        Exit Sub
hiba:

        Me.star(1) = "kettes"
        Dim filenum2 As Double
        Dim filename2 As String
        filename2 = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
        filenum2 = FreeFile()
        FileOpen(filenum2, filename2, OpenMode.Output)
        PrintLine(filenum2, "")
        FileClose(filenum2)
        MsgBox("Hibás felhasználónév!", MsgBoxStyle.Critical, Nothing)
    End Sub

    ''' <summary>
    ''' The SFTP twin of FetchRemoteSettings: the account's file lies in the folder FtpPathPart on the
    ''' user's own SFTP server.
    ''' </summary>
    Private Sub VerifyLocalLogin()
        ' The values are read in the same order as in FetchRemoteSettings, but sleltolt takes
        ' host, user, password, so the second and third values are swapped at the call.
        Me.FirstToken = NextToken()
        Me.FtpPassword = NextToken()
        Me.FtpUser = NextToken()
        Me.FtpPathPart = NextToken()
        On Error GoTo hiba

        ' The remote path is FtpPathPart plus the file name, without the host. The local copy goes
        ' into the program folder under the same name.
        sleltolt(FirstToken, FtpUser, FtpPassword, FtpPathPart + "/" + EnteredUserName + ".skr", "C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr")

        Dim filename As String
        filename = "C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr"
        Dim s As String
        Dim filenum As String
        filenum = FreeFile()
        FileOpen(filenum, filename, OpenMode.Input)
        s = LineInput(filenum)
        FileClose(filenum)

        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr") Then
            My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr")
        End If
        If s = Password Then

            Me.star(1) = "egyes"
            Me.felhasznalonev = EnteredUserName
        Else


            Me.star(1) = "kettes"
            Dim filenum1 As Double
            Dim filename1 As String
            filename1 = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
            filenum1 = FreeFile()
            FileOpen(filenum1, filename1, OpenMode.Output)
            PrintLine(filenum1, "")
            FileClose(filenum1)
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical, Nothing)

        End If


        Exit Sub
hiba:

        ' Every error lands here. The handler removes any partial local copy before reporting a
        ' wrong username, so a failed transfer leaves no account file behind.
        If My.Computer.FileSystem.FileExists("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr") Then
            My.Computer.FileSystem.DeleteFile("C:/Program Files/zenmevex/Szinkronizalas/" + EnteredUserName + ".skr")
        End If
        Me.star(1) = "kettes"
        Dim filenum2 As Double
        Dim filename2 As String
        filename2 = "C:/Program Files/zenmevex/Szinkronizalas/sajatfelhasznalo.skr"
        filenum2 = FreeFile()
        FileOpen(filenum2, filename2, OpenMode.Output)
        PrintLine(filenum2, "")
        FileClose(filenum2)
        MsgBox("Hibás felhasználónév!", MsgBoxStyle.Critical, Nothing)
    End Sub

End Class
