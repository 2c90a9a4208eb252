Imports System.Reflection

''' <summary>The two-folder compare window (Form9), opened by the main window's Button13.</summary>
Public Class OsszehasonlitasTeszt
    Private ReadOnly bal As String = Path.Combine(Mappa, "bal")
    Private ReadOnly jobb As String = Path.Combine(Mappa, "jobb")

    ''' <summary>
    ''' bal holds a newer a.txt and b.txt, jobb an older a.txt and c.txt. Form9 is opened from the
    ''' main window, its Button1 and Button2 take the folders from the folder dialog, and Button3
    ''' compares them; the window is handed to teszt and closed afterwards. With szurok the type
    ''' filters are used.
    ''' </summary>
    Private Sub Hasonlit(ByVal teszt As Action(Of Szinkronizalas.Form9), Optional ByVal szurok As String() = Nothing)
        Directory.CreateDirectory(bal)
        Directory.CreateDirectory(jobb)
        File.WriteAllText(bal & "/a.txt", "uj")
        File.WriteAllText(bal & "/b.txt", "b")
        File.WriteAllText(jobb & "/a.txt", "regi")
        File.WriteAllText(jobb & "/c.txt", "c")
        File.SetLastWriteTime(bal & "/a.txt", New DateTime(2024, 5, 2, 10, 0, 0))
        File.SetLastWriteTime(jobb & "/a.txt", New DateTime(2024, 5, 1, 10, 0, 0))
        Dim f = Ablak(If(szurok, {}), {})
        f.CheckBox2.Checked = szurok IsNot Nothing
        f.Button13.PerformClick()
        Dim g = Szinkronizalas.My.MyProject.Forms.Form9
        Mappat(g, g.Button1, bal)
        Mappat(g, g.Button2, jobb)
        g.Button3.PerformClick()
        Assert.True(Var(Function() g.Button3.Enabled AndAlso Not g.Panel4.Visible))
        teszt(g)
    End Sub

    Private Sub Mappat(ByVal g As Szinkronizalas.Form9, ByVal gomb As Button, ByVal mappa As String)
        Ablakra(Tipusu("CommonDialog"), Sub(ablak)
                                  g.FolderBrowserDialog1.SelectedPath = mappa
                                  ablak.DialogResult = DialogResult.OK
                              End Sub)
        gomb.PerformClick()
    End Sub

    ''' <summary>A click on a board label or arrow, which have no PerformClick.</summary>
    Private Sub Kattint(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Sub Ujrahasonlit(ByVal g As Szinkronizalas.Form9)
        g.Button3.PerformClick()
        Assert.True(Var(Function() g.Button3.Enabled AndAlso Not g.Panel4.Visible))
    End Sub

    ''' <summary>
    ''' Left label, arrow and right label of the first three rows. The arrow images are blank
    ''' stand-ins, so the arrow is read from the code that picks the image (Rows column 2).
    ''' </summary>
    Private Function Tabla(ByVal g As Szinkronizalas.Form9) As String()
        Dim sorok = CType(GetType(Szinkronizalas.Form9).GetField("Rows", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(g), String(,))
        Dim nyil = Function(k As Integer) If(sorok(2, k) = "J", "->", If(sorok(2, k) = "B", "<-", sorok(2, k)))
        Return {g.BSlotLabel1.Text & nyil(1) & g.HoverLabel1.Text, g.BSlotLabel2.Text & nyil(2) & g.HoverLabel2.Text, g.BSlotLabel3.Text & nyil(3) & g.HoverLabel3.Text}
    End Function

    <Fact>
    Public Sub AzUjabbEsAzEgyoldaluFajlokAMasikOldalraMutatnak()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Assert.Equal({"a.txt->a.txt", "b.txt->", "<-c.txt"}, Tabla(g))
                                  Assert.True(g.Button4.Enabled)
                              End Sub))
    End Sub

    <Fact>
    Public Sub AMegforditottNyilSzerintMasol()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Kattint(g.P1)
                                  Kattint(g.P1)
                                  Assert.Equal("a.txt<-a.txt", Tabla(g)(0))
                                  g.Button4.PerformClick()
                                  Assert.True(Var(Function() g.Button3.Enabled AndAlso Not g.Panel4.Visible))
                                  For Each m In {bal, jobb}
                                      Assert.Equal({"regi", "b", "c"}, {"a", "b", "c"}.Select(Function(n) File.ReadAllText(m & "/" & n & ".txt")))
                                  Next
                                  Assert.Equal({"", "", ""}, Tabla(g))
                              End Sub))
    End Sub

    ''' <summary>A left-only and a right-only file, selected together, deleted with the trash picture.</summary>
    <Fact>
    Public Sub AKijeloltFajlokALemezrolEsATablarolIsTorlodnek()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Kattint(g.BSlotLabel2)
                                  Kattint(g.HoverLabel3)
                                  Assert.Equal(Drawing.Color.Black, g.BSlotLabel2.BackColor)
                                  MsgBoxValasz(DialogResult.Yes)
                                  Kattint(g.PictureBox4)
                                  Assert.False(File.Exists(bal & "/b.txt"))
                                  Assert.False(File.Exists(jobb & "/c.txt"))
                                  Assert.Equal({"a.txt->a.txt", "", ""}, Tabla(g))
                                  g.Button4.PerformClick()
                                  Assert.True(Var(Function() g.Button3.Enabled AndAlso Not g.Panel4.Visible, 5))
                              End Sub))
    End Sub

    ''' <summary>Two right-side files, the first of them kept on the left.</summary>
    <Fact>
    Public Sub TobbJobbOldaliFajlTorleseAMegmaradoSorUtanIsAKijeloltetTorli()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Kattint(g.HoverLabel1)
                                  Kattint(g.HoverLabel3)
                                  MsgBoxValasz(DialogResult.Yes)
                                  Kattint(g.PictureBox4)
                                  Assert.Equal({"a.txt->", "b.txt->", ""}, Tabla(g))
                              End Sub))
    End Sub

    ''' <summary>With the right-arrow rows hidden, c.txt is the first shown row.</summary>
    <Fact>
    Public Sub ElrejtettSorokMelleAKijeloltSorTorlodik()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Kattint(g.PictureBox1)
                                  Kattint(g.HoverLabel1)
                                  MsgBoxValasz(DialogResult.Yes)
                                  Kattint(g.PictureBox4)
                                  Assert.False(File.Exists(jobb & "/c.txt"))
                                  Kattint(g.PictureBox1)
                                  Assert.Equal({"a.txt->a.txt", "b.txt->", ""}, Tabla(g))
                              End Sub))
    End Sub

    ''' <summary>c.txt is deleted after the compare; hovering it and showing the dates go on.</summary>
    <Fact>
    Public Sub AzOsszehasonlitasUtanToroltFajlAdatainakMutatasaNemAllMeg()
        Futtat(Sub() Hasonlit(Sub(g)
                                  File.Delete(jobb & "/c.txt")
                                  GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g.HoverLabel3, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
                                  Assert.Equal("", g.folyamat.Text)
                                  g.MmmmMenuItem.PerformClick()
                                  Assert.Equal("c.txt", g.HoverLabel3.Text)
                                  Assert.StartsWith("a.txt       Módosítva: 2024.05.02.", g.BSlotLabel1.Text)
                              End Sub))
    End Sub

    <Fact>
    Public Sub PontotTartalmazoMappaIsOsszehasonlitodik()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Directory.Move(bal, bal & ".d")
                                  Mappat(g, g.Button1, bal & ".d")
                                  Ujrahasonlit(g)
                                  Assert.Equal({"a.txt->a.txt", "b.txt->", "<-c.txt"}, Tabla(g))
                              End Sub))
    End Sub

    ''' <summary>"*.*" also lists a file name without a dot, which no filter ending keeps.</summary>
    <Fact>
    Public Sub PontNelkuliFajlnevTipusszurovelIsOsszehasonlitodik()
        Futtat(Sub() Hasonlit(Sub(g)
                                  File.WriteAllText(bal & "/Makefile", "m")
                                  Ujrahasonlit(g)
                                  Assert.Equal({"a.txt->a.txt", "b.txt->", "<-c.txt"}, Tabla(g))
                              End Sub, {"*.txt|True", "*.*|True"}))
    End Sub

    <Fact>
    Public Sub AJobbraNyilSzuroElrejtiEsVisszahozzaASorokat()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Kattint(g.PictureBox1)
                                  Assert.Equal({"<-c.txt", "", ""}, Tabla(g))
                                  Kattint(g.PictureBox1)
                                  Assert.Equal({"a.txt->a.txt", "b.txt->", "<-c.txt"}, Tabla(g))
                              End Sub))
    End Sub

    ''' <summary>The copy of a row whose left file was deleted brings it back from the right.</summary>
    <Fact>
    Public Sub ABalFajlTorleseUtanAJobbOldaliMasolodikVissza()
        Futtat(Sub() Hasonlit(Sub(g)
                                  Kattint(g.BSlotLabel1)
                                  MsgBoxValasz(DialogResult.Yes)
                                  g.KijelöltFájlokTörléseToolStripMenuItem.PerformClick()
                                  Assert.Equal("<-a.txt", Tabla(g)(0))
                                  g.Button4.PerformClick()
                                  Assert.True(Var(Function() g.Button3.Enabled AndAlso Not g.Panel4.Visible, 5))
                                  Assert.Equal("regi", File.ReadAllText(bal & "/a.txt"))
                              End Sub))
    End Sub

    <Fact>
    Public Sub ASzinkronizalasMenuUgyanugyMasolMintAGomb()
        Futtat(Sub() Hasonlit(Sub(g)
                                  g.SzinkronizálásToolStripMenuItem1.PerformClick()
                                  Assert.True(Var(Function() g.Button3.Enabled AndAlso Not g.Panel4.Visible, 5))
                                  Assert.Equal({"uj", "b", "c"}, {"a", "b", "c"}.Select(Function(n) File.ReadAllText(jobb & "/" & n & ".txt")))
                                  Assert.Equal("c", File.ReadAllText(bal & "/c.txt"))
                              End Sub))
    End Sub
End Class
