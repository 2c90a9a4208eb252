Imports System.Reflection
Imports System.Threading

''' <summary>
''' First start, updates, autostart, tray, Kilépés, Backup Maker and the small menus.
''' The first start and Kilépés end the program (End), so they run it as its own process and
''' answer it through the X display with xdotool.
''' </summary>
Public Class FrissitesTeszt

    ''' <summary>
    ''' The first start has no settings file and ends the program, so it runs as its own process
    ''' through Kulon. The test waits for a new window whose title holds the given text and sends it
    ''' Escape. It then checks what the process printed and the files it left under Sajat.
    ''' </summary>
    <Fact>
    Public Sub ElsoInditasBeallitKerdezFrissitotInditEsVeget()
        Futtat(Sub()
                   ' Kulon sends Escape to the X window it found. It then waits for the process to
                   ' end by itself with exit code 0 and returns its standard output.
                   Dim kimenet = Kulon("j felhaszn", Sub(ablak) xdotool("key --window " & ablak & " Escape"))
                   Assert.Contains("Update.exe: stand-in", kimenet)
                   ' Each of the four files must exist under Sajat. The name is also the assertion
                   ' message, so a failure says which file is missing.
                   For Each nev In {"szinkronizal.skr", "version.txt", "Update.exe", "Szinkronizalas.lnk"}
                       Assert.True(File.Exists(Sajat & nev), nev)
                   Next
                   ' The next start opens the window with the default settings.
                   Dim f = Szinkronizalas.My.MyProject.Forms.Form1
                   f.Show()
                   ' The test takes an Opacity of 1 as the window being fully shown, as Ablak
                   ' does. Var pumps messages for up to 20 seconds until the title also ends as
                   ' checked.
                   Assert.True(Var(Function() f.Opacity = 1 And f.Text.EndsWith("Nincs bejelentkezve")))
                   Assert.Equal("1. feladat", f.CheckBoxOne.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Writing a local version of 0 should make the check find a newer one, both from the menu and
    ''' from Timer1. Answering No must leave version.txt unchanged and download nothing.
    ''' </summary>
    <Fact>
    Public Sub UjabbVerziotFelkinalAMenubolEsAzIdozitobol()
        Futtat(Sub()
                   Dim f = Ablak({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"})
                   File.WriteAllText(Sajat & "version.txt", "0" & vbCrLf)
                   ' Uzenetek answers No to every message box and counts them, so exactly one
                   ' question is expected.
                   Assert.Equal(1, Uzenetek(Sub() f.FrissítésekKereséseAzInternetenToolStripMenuItem.PerformClick()))
                   Assert.Equal("0" & vbCrLf, File.ReadAllText(Sajat & "version.txt"))
                   Assert.False(File.Exists(Sajat & "Update.exe"))
                   ' Timer1 looks once, at its 25000th tick.
                   Dim tick = GetType(Szinkronizalas.Form1).GetField("StartUpdateTicks", BindingFlags.NonPublic Or BindingFlags.Instance)
                   ' StartUpdateTicks is private and is set just below 25000 by reflection, so the
                   ' timer reaches its one check within a few ticks. Var pumps for up to 10
                   ' seconds until the field reads 50000. Any box shown meanwhile is counted by
                   ' the surrounding Uzenetek.
                   Assert.Equal(1, Uzenetek(Sub()
                                                tick.SetValue(f, 24999.0)
                                                Var(Function() CDbl(tick.GetValue(f)) = 50000, 10)
                                            End Sub))
               End Sub)
    End Sub

    ''' <summary>
    ''' With version 1 written locally, the same check must ask nothing, and it must leave
    ''' version1.txt under Sajat.
    ''' </summary>
    <Fact>
    Public Sub AzonosVerzionalNemKerdez()
        Futtat(Sub()
                   Dim f = Ablak({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"})
                   File.WriteAllText(Sajat & "version.txt", "1" & vbCrLf)
                   Assert.Equal(0, Uzenetek(Sub() f.ToolStripMenuItem17.PerformClick()))
                   Assert.True(File.Exists(Sajat & "version1.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AutomatikusInditasLetoltiMasoljaEsTorli()
        Futtat(Sub()
                   ' On Linux a path starting with "C:" is relative, so this folder sits inside
                   ' the working folder Mappa that Ujrakezd made current.
                   Dim indito = "C:/Documents and Settings/All Users/Start Menu/Programs/Indítópult/"
                   Directory.CreateDirectory(indito) ' always there on Windows
                   Dim f = Ablak({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"})
                   ' Ticking autostart must put a shortcut into the startup folder. Its text must
                   ' hold its own file name.
                   f.autostart.PerformClick()
                   Assert.True(f.autostart.Checked)
                   Assert.Contains("Szinkronizalas.lnk", File.ReadAllText(indito & "Szinkronizalas.lnk"))
                   ' The start menu item must untick CheckBox1 and remove the shortcut again.
                   f.StartToolStripMenuItem.PerformClick()
                   Assert.False(f.CheckBox1.Checked)
                   Assert.False(File.Exists(indito & "Szinkronizalas.lnk"))
                   ' Giving the program's own shortcut a distinct text shows that ticking
                   ' CheckBox1 copies the startup shortcut from Sajat.
                   File.WriteAllText(Sajat & "Szinkronizalas.lnk", "sajat")
                   f.CheckBox1.Checked = True
                   Assert.Equal("sajat", File.ReadAllText(indito & "Szinkronizalas.lnk"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BezarasraTalcabaTunikEsVisszajon()
        Futtat(Sub()
                   Dim f = Ablak({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"})
                   f.DeleteToolStripMenuItem.PerformClick()
                   Assert.True(f.DeleteToolStripMenuItem.Checked) ' unchecked, closing would End
                   ' With the item checked, Close only hides the window and shows the tray icon.
                   ' Var waits up to 10 seconds for the hide.
                   f.Close()
                   Assert.True(Var(Function() Not f.Visible, 10))
                   Assert.True(f.NotifyIcon1.Visible)
                   ' NotifyIcon offers no public way to raise a double click. So its protected
                   ' OnMouseDoubleClick is invoked by reflection with a left-button, two-click
                   ' event.
                   GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
                   Assert.True(Var(Function() f.Visible And f.Opacity = 1, 10))
                   f.Close()
                   Assert.True(Var(Function() Not f.Visible, 10))
                   ' The tray's menu item must bring the hidden window back in the same way.
                   f.FűToolStripMenuItem.PerformClick()
                   Assert.True(Var(Function() f.Visible And f.Opacity = 1, 10))
                   ' A logoff or shutdown is not held up.
                   Dim leall As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
                   ' OnFormClosing is called directly with WindowsShutDown as the reason. The user
                   ' closes above were turned into hiding, but this one must keep Cancel False.
                   GetType(Form).GetMethod("OnFormClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {leall})
                   Assert.False(leall.Cancel)
               End Sub)
    End Sub

    <Fact>
    Public Sub KilepesMentEsVeget()
        Futtat(Sub()
                   File.WriteAllText(Sajat & "szinkronizal.skr", Beallitasok({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"}, {}) & vbCrLf)
                   Dim eredeti = File.ReadAllText(Sajat & "szinkronizal.skr")
                   ' The settings file's time is set far back. A rewrite with identical content
                   ' then shows only as a write time more than a day later.
                   File.SetLastWriteTime(Sajat & "szinkronizal.skr", New DateTime(2020, 1, 1))
                   ' Fájlok, then its last item, Kilépés.
                   Kulon("Nincs bejelentkezve", Sub(ablak)
                                                     ' The click lands inside the window's first menu.
                                                     ' The one-second sleep lets the menu open before the
                                                     ' keys go to it.
                                                     xdotool("mousemove --window " & ablak & " 20 12 click 1")
                                                     Thread.Sleep(1000)
                                                     xdotool("key Up Return")
                                                 End Sub)
                   ' A newer write time together with unchanged content shows that Kilépés saved
                   ' the same settings before ending.
                   Assert.True(File.GetLastWriteTime(Sajat & "szinkronizal.skr") > New DateTime(2020, 1, 2))
                   Assert.Equal(eredeti, File.ReadAllText(Sajat & "szinkronizal.skr"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BiztonsagiMasolotIndit()
        Futtat(Sub()
                   Dim f = Ablak({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"})
                   ' With no backup program installed, the menu item must show one message box.
                   Assert.Equal(1, Uzenetek(Sub() f.BiztonságiMásolóIndításaToolStripMenuItem.PerformClick()))
                   ' The relative "C:" path places the program where the menu item looks, inside
                   ' the working folder. Its content is a shell script that creates a marker file.
                   Dim program = "C:/Program Files/zenmevex/Backup Maker/Backup Maker.exe"
                   Directory.CreateDirectory(Path.GetDirectoryName(program))
                   File.WriteAllText(program, "#!/bin/sh" & vbLf & "touch indult" & vbLf)
                   ' The script must be executable for the second click to start it. The wait
                   ' makes chmod finish before that click.
                   Process.Start(New ProcessStartInfo("chmod", "+x """ & program & """") With {.UseShellExecute = False}).WaitForExit()
                   Assert.Equal(0, Uzenetek(Sub() f.BiztonságiMásolóIndításaToolStripMenuItem.PerformClick()))
                   ' The marker the script touches must appear within 10 seconds, and no message
                   ' box may show this time.
                   Assert.True(Var(Function() File.Exists("indult"), 10))
               End Sub)
    End Sub

    <Fact>
    Public Sub NevjegyEsOlvassElMegjelenik()
        Futtat(Sub()
                   Dim f = Ablak({"*.txt|True"}, {"Munka|True|/tmp/a.txt¤"})
                   f.NévjegyToolStripMenuItem.PerformClick()
                   Dim n = Szinkronizalas.My.MyProject.Forms.nevjegy
                   ' The About window must appear, and its Button1 must hide it again.
                   Assert.True(Var(Function() n.Visible, 5))
                   n.Button1.PerformClick()
                   Assert.True(Var(Function() Not n.Visible, 5))
                   f.OlvassElToolStripMenuItem.PerformClick()
                   Dim o = Szinkronizalas.My.MyProject.Forms.olvass_el
                   Assert.True(Var(Function() o.Visible, 5))
                   ' The readme window must open with its text box caret at the start. It is then
                   ' closed, so no window stays open after the test.
                   Assert.Equal(0, o.TextBox1.SelectionStart)
                   o.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Runs the program as its own process in the working folder until it ends by itself: when a
    ''' new window whose title holds cim shows, valasz gets its X id. Returns what it printed.
    ''' </summary>
    Private Function Kulon(ByVal cim As String, ByVal valasz As Action(Of String)) As String
        ' Windows already open with a matching title are noted first. A window left over from
        ' elsewhere is then not taken for the child's.
        Dim regi = Ablakok(cim)
        ' The program's assembly runs under mono with Mappa as its working folder. Its relative
        ' "C:/..." paths then meet the files the test laid out. Standard output is redirected for
        ' the return value.
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & GetType(Szinkronizalas.Form1).Assembly.Location & """") With {.WorkingDirectory = Mappa, .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            Dim ablak As String = Nothing
            ' There are up to 60 rounds. Or evaluates both sides, so each round also waits up to a
            ' second for the process to exit, and the loop ends when a window appears or the
            ' process ends.
            For i = 1 To 60
                ablak = Ablakok(cim).Except(regi).FirstOrDefault()
                If ablak IsNot Nothing Or p.WaitForExit(1000) Then Exit For
            Next
            ' If the process ended before any window appeared, ablak is still Nothing and the test
            ' fails here.
            Assert.True(ablak IsNot Nothing, "no window: " & cim)
            ' The pause gives the new window time to be ready for input before valasz sends keys
            ' or clicks.
            Thread.Sleep(2000)
            valasz(ablak)
            Assert.True(p.WaitForExit(60000), "the program did not end")
            Assert.Equal(0, p.ExitCode)
            Return p.StandardOutput.ReadToEnd()
        Finally
            ' If an assertion failed while the process still runs, it is killed. It cannot then
            ' linger into later tests.
            If Not p.HasExited Then p.Kill()
            p.Dispose()
        End Try
    End Function

    Private Function Ablakok(ByVal cim As String) As String()
        ' xdotool prints one window id per line. With no match the result is an empty array.
        Return xdotool("search --onlyvisible --name """ & cim & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Function xdotool(ByVal parancs As String) As String
        Using p = Process.Start(New ProcessStartInfo("xdotool", parancs) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim ki = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return ki
        End Using
    End Function

    ''' <summary>Runs munka, answering No to each message box it shows; returns how many showed.</summary>
    Private Function Uzenetek(ByVal munka As Action) As Integer
        ' Each box answered is kept in latott. A box still visible on a later tick is then neither
        ' answered nor counted twice.
        Dim latott As New List(Of Form)
        ' A Windows Forms timer ticks on this thread's message loop. So it only fires while munka
        ' pumps messages, as a modal box or Var does.
        Dim idozito As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler idozito.Tick, Sub()
                                     ' Boxes are found by type name. Setting DialogResult on the
                                     ' modal box closes it with No.
                                     For Each doboz In Application.OpenForms.Cast(Of Form)().Where(Function(a) a.Visible And a.GetType().FullName.Contains("MessageBox") And Not latott.Contains(a)).ToList()
                                         latott.Add(doboz)
                                         doboz.DialogResult = DialogResult.No
                                     Next
                                 End Sub
        idozito.Start()
        Try
            munka()
        Finally
            ' The timer is disposed even if munka throws, so it answers no boxes after this call.
            idozito.Dispose()
        End Try
        Return latott.Count
    End Function
End Class
