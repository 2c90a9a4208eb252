''' <summary>
''' The scheduled backup. Form7 sets it, Timer1's timer1ellen runs it, and at start a
''' missed backup is offered by Form8 (from the STARTING worker).
''' </summary>
Public Class IdozitesTeszt
    Private ReadOnly forras As String = Path.Combine(Mappa, "forras")
    Private ReadOnly cel As String = Path.Combine(Mappa, "mentes")
    Private ReadOnly napok As String() = {"Vasárnaponként", "Hétfőnként", "Keddenként", "Szerdánként", "Csütörtökönként", "Péntekenként", "Szombatonként"}

    ''' <summary>Runs munka; afterwards no window left open backs up on its own, and Form7 is new again.</summary>
    Private Sub Teszt(ByVal munka As Action)
        Futtat(Sub()
                   Try
                       Directory.CreateDirectory(forras)
                       File.WriteAllText(forras & "/a.txt", "a")
                       File.WriteAllText(forras & "/b.doc", "b")
                       munka()
                   Finally
                       For Each f In Application.OpenForms.OfType(Of Szinkronizalas.Form1)()
                           f.RareSyncEnabled = False
                           f.FrequentSyncEnabled = False
                       Next
                   End Try
               End Sub)
    End Sub

    ''' <summary>Button12, then Form7 answered: a rare backup nap at ora:perc into cel, OK.</summary>
    Private Sub Idozit(ByVal f As Szinkronizalas.Form1, ByVal nap As String, ByVal ora As Integer, ByVal perc As Integer)
        Ablakra(Tipusu("Form7"), Sub(ablak)
                                     Dim d = CType(ablak, Szinkronizalas.Form7)
                                     d.ComboBox1.SelectedItem = nap
                                     d.ComboBox2.SelectedItem = ora & ":00"
                                     d.ComboBox3.SelectedItem = perc.ToString("00")
                                     d.CheckBox1.Checked = True
                                     d.CheckBox2.Checked = True
                                     d.ritkment = cel
                                     d.Button3.PerformClick()
                                 End Sub)
        f.Button12.PerformClick()
    End Sub

    ''' <summary>The backup has copied the folder and the window is idle again.</summary>
    Private Function Mentve(ByVal f As Szinkronizalas.Form1, Optional ByVal mp As Double = 30) As Boolean
        Return Var(Function() File.Exists(cel & "/forras/a.txt") AndAlso File.Exists(cel & "/forras/b.doc") AndAlso
                       Not f.Worker5.IsBusy AndAlso Not f.ProgressTimer.Enabled AndAlso f.GroupBox1.Enabled, mp)
    End Function

    <Fact>
    Public Sub AzIdozitesBeallitasaiABeallitasokkalMentodnek()
        Teszt(Sub()
                  Dim f = Ablak({"*.txt|True", "*.pdf|False"}, {"Munka|True|" & forras & "¤", "Más|False|/tmp/x¤"})
                  Idozit(f, "Keddenként", 9, 5)
                  f.ModifyToolStripMenuItem.PerformClick()
                  Assert.Contains("_Keddenként<>True<>9<>5<><>" & cel & "<>*.txt;<>False<><>" & forras & "¤;<><><><>1<>Óránként<>True<>False<>",
                                  File.ReadAllText(Sajat & "szinkronizal.skr"))
              End Sub)
    End Sub

    <Fact>
    Public Sub AzIdozitesMenuABeallitottErtekekkelNyitjaMegAzAblakot()
        Teszt(Sub()
                  Dim f = Ablak({}, {"Munka|True|" & forras & "¤"})
                  f.idozit = "Szerdánként"
                  f.Hours = 7
                  f.perc = 30
                  f.hovamentritka = cel
                  f.RareSyncEnabled = True
                  Dim mutatta = ""
                  Ablakra(Tipusu("Form7"), Sub(ablak)
                                               Dim d = CType(ablak, Szinkronizalas.Form7)
                                               mutatta = d.ComboBox1.Text & " " & d.ComboBox2.Text & " " & d.ComboBox3.Text & " " & d.CheckBox2.Checked & " " & d.Label5.Text
                                               d.Button3.PerformClick()
                                           End Sub)
                  f.IdőzítésToolStripMenuItem.PerformClick()
                  Assert.Equal("Szerdánként 7:00 30 True Mentés helye: " & cel, mutatta)
                  Assert.Equal({"Szerdánként", "7", "30", cel, "True"}, {f.idozit, f.Hours.ToString(), f.perc.ToString(), f.hovamentritka, f.RareSyncEnabled.ToString()})
              End Sub)
    End Sub

    <Fact>
    Public Sub AzIdozitettMentesAMegadottPercbenLefut()
        Teszt(Sub()
                  Dim f = Ablak({}, {"Munka|True|" & forras & "¤"})
                  f.CheckBox2.Checked = False
                  Var(Function() DateTime.Now.Second < 45, 20)
                  Idozit(f, "Naponta", DateTime.Now.Hour, DateTime.Now.Minute)
                  Assert.True(Mentve(f))
                  Assert.Equal(DateTime.Now.ToString("dd"), f.lastment)
              End Sub)
    End Sub

    <Fact>
    Public Sub AzElmaradtMentestIndulaskorFelajanljaEsIgenreElvegzi()
        Teszt(Sub()
                  ' A day old backup an hour earlier in the day, so Timer1 does not run it now.
                  Dim regi = DateTime.Now.AddDays(-1).AddHours(-1)
                  Dim beallitas = Beallitasok({}, {"Munka|True|" & forras & "¤"}, {}).Replace("Naponta<>False<>12<>0<><><>*.*;<>False<><>;<>",
                      "Naponta<>True<>" & regi.Hour & "<>" & regi.Minute & "<><>" & cel & "<>*.*;<>False<>" & regi.ToString("yyyy.MM.dd. H:mm") & "<>" & forras & "¤;<>").Replace("Óránként<>False<>", "Óránként<>True<>")
                  File.WriteAllText(Sajat & "szinkronizal.skr", beallitas & vbCrLf)
                  Ablakra(Tipusu("Form8"), Sub(ablak) CType(ablak, Szinkronizalas.Form8).Button1.PerformClick())
                  Dim f = Szinkronizalas.My.MyProject.Forms.Form1
                  f.Show()
                  Assert.True(Mentve(f))
                  Assert.StartsWith(DateTime.Now.ToString("yyyy.MM.dd."), f.lastmentdate)
              End Sub)
    End Sub

    ''' <summary>
    ''' Each weekday schedule, with the start's check run again: a backup on the last such day
    ''' (a week ago on that weekday itself) is not missed, one a day before it is.
    ''' </summary>
    <Fact>
    Public Sub AHetiIdozitesAzUtolsoEsedekesNapotKeresi()
        Teszt(Sub()
                  Dim f = Ablak({}, {"Munka|True|" & forras & "¤"})
                  Var(Function() Not f.STARTING.IsBusy)
                  f.RareSyncEnabled = True
                  f.utana = True
                  Dim k As Integer
                  For k = 1 To 7
                      Dim esedekes = DateTime.Now.AddDays(-k)
                      f.idozit = napok(esedekes.DayOfWeek)
                      Assert.False(Kerdezi(f, esedekes.ToString("yyyy.MM.dd.") & " 0:00"), f.idozit)
                      Assert.True(Kerdezi(f, esedekes.AddDays(-1).ToString("yyyy.MM.dd.") & " 0:00"), f.idozit)
                      Assert.StartsWith(esedekes.ToString("yyyy.MM.dd."), f.lastmentdate)
                  Next
              End Sub)
    End Sub

    ''' <summary>
    ''' The hourly backup, run by Timer1 once the hour has changed, copies into its own folder; a
    ''' folder with a dot in its name is copied as a folder.
    ''' </summary>
    <Fact>
    Public Sub AzOrankentiMentesASajatMappajabaMasol()
        Teszt(Sub()
                  Directory.CreateDirectory(Mappa & "/v1.2")
                  File.WriteAllText(Mappa & "/v1.2/c.txt", "c")
                  Dim f = Ablak({}, {"Munka|True|" & forras & "¤"})
                  f.feladat = forras & "¤" & Mappa & "/v1.2¤;"
                  f.hovamentritka = Mappa & "/napi"
                  f.hovamentgyakori = cel
                  GetType(Szinkronizalas.Form1).GetField("utora", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, -1)
                  f.FrequentSyncEnabled = True
                  Assert.True(Mentve(f))
                  Assert.True(File.Exists(cel & "/v1.2/c.txt"))
                  Assert.False(Directory.Exists(Mappa & "/napi"))
              End Sub)
    End Sub

    ''' <summary>A weekly schedule at this minute runs on its own weekday only.</summary>
    <Fact>
    Public Sub AHetiMentesCsakAMegadottNaponFut()
        Teszt(Sub()
                  Dim f = Ablak({}, {"Munka|True|" & forras & "¤"})
                  f.CheckBox2.Checked = False
                  Var(Function() DateTime.Now.Second < 40, 25)
                  Idozit(f, napok((DateTime.Now.DayOfWeek + 1) Mod 7), DateTime.Now.Hour, DateTime.Now.Minute)
                  Assert.False(Mentve(f, 6))
                  Idozit(f, napok(DateTime.Now.DayOfWeek), DateTime.Now.Hour, DateTime.Now.Minute)
                  Assert.True(Mentve(f))
              End Sub)
    End Sub

    ''' <summary>
    ''' A daily schedule whose time today has not come yet is not missed with yesterday's backup;
    ''' one whose time today has passed is.
    ''' </summary>
    <Fact>
    Public Sub ANapiIdozitesMaiIdopontjatCsakElmulasaUtanKeri()
        Teszt(Sub()
                  Dim f = Ablak({}, {"Munka|True|" & forras & "¤"})
                  Var(Function() Not f.STARTING.IsBusy)
                  Var(Function() DateTime.Now.ToString("H:mm") <> "23:59", 65)
                  f.RareSyncEnabled = True
                  f.utana = True
                  f.idozit = "Naponta"
                  Dim tegnap = DateTime.Now.AddDays(-1).ToString("yyyy.MM.dd.")
                  f.Hours = 23
                  f.perc = 59
                  Assert.False(Kerdezi(f, tegnap & " 23:59"))
                  f.Hours = 0
                  f.perc = 0
                  Assert.True(Kerdezi(f, tegnap & " 0:00"))
              End Sub)
    End Sub

    ''' <summary>
    ''' The start's check counts in local time: with the clock's date a day off UTC's, a backup at
    ''' today's 0:00 is not missed, one at yesterday's is, and it is noted with today's date.
    ''' </summary>
    <Fact>
    Public Sub AzIndulasiEllenorzesHelyiIdobenSzamol()
        Dim tz = Environment.GetEnvironmentVariable("TZ")
        Environment.SetEnvironmentVariable("TZ", If(DateTime.UtcNow.Hour < 12, "Etc/GMT+12", "Etc/GMT-12"))
        TimeZoneInfo.ClearCachedData()
        Try
            Teszt(Sub()
                      Dim f = Ablak({}, {"Munka|True|" & forras & "¤"})
                      Var(Function() Not f.STARTING.IsBusy)
                      f.RareSyncEnabled = True
                      f.utana = True
                      f.idozit = "Naponta"
                      f.Hours = 0
                      f.perc = 0
                      Assert.False(Kerdezi(f, DateTime.Now.ToString("yyyy.MM.dd.") & " 0:00"))
                      Assert.True(Kerdezi(f, DateTime.Now.AddDays(-1).ToString("yyyy.MM.dd.") & " 0:00"))
                      Assert.StartsWith(DateTime.Now.ToString("yyyy.MM.dd."), f.lastmentdate)
                  End Sub)
        Finally
            Environment.SetEnvironmentVariable("TZ", tz)
            TimeZoneInfo.ClearCachedData()
        End Try
    End Sub

    ''' <summary>The start's check (STARTING) with the last backup at utolso; true if Form8 asked ("Nem").</summary>
    Private Function Kerdezi(ByVal f As Szinkronizalas.Form1, ByVal utolso As String) As Boolean
        Dim kerdezte = False
        f.lastmentdate = utolso
        Ablakra(Function(ablak) TypeOf ablak Is Szinkronizalas.Form8 OrElse Not f.STARTING.IsBusy,
                Sub(ablak)
                    If TypeOf ablak Is Szinkronizalas.Form8 Then
                        kerdezte = True
                        CType(ablak, Szinkronizalas.Form8).Button2.PerformClick()
                    End If
                End Sub)
        f.STARTING.RunWorkerAsync()
        Assert.True(Var(Function() Not f.STARTING.IsBusy))
        Var(Function() False, 0.3)
        Return kerdezte
    End Function
End Class
