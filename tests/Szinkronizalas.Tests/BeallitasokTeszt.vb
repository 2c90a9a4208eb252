''' <summary>The main window opens with its saved settings and saves them back.</summary>
Public Class BeallitasokTeszt

    <Fact>
    Public Sub AzAblakABeallitasokListaitMutatja()
        Futtat(Sub()
                   ' The filters and tasks given here should come back in the controls. The first
                   ' task sits at index 1 of szink, not 0.
                   Dim f = Ablak({"*.txt|True", "*.doc;*.pdf;|False"}, {"Munka|True|/tmp/a.txt¤"})
                   Assert.StartsWith("Szinkronizálás", f.Text)
                   Assert.Equal({"*.txt", "*.doc;*.pdf;"}, {f.C1.Text, f.C2.Text})
                   Assert.Equal({True, False}, {f.C1.Checked, f.C2.Checked})
                   ' Only two filters are given, so the third filter slot stays hidden.
                   Assert.False(f.C3.Visible)
                   Assert.Equal("Munka", f.CheckBoxOne.Text)
                   Assert.True(f.CheckBoxOne.Checked)
                   Assert.False(f.F2.Visible)
                   Assert.Equal("/tmp/a.txt¤", f.szink(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub AMentesUtanABetoltesUgyanaztAdjaVissza()
        Futtat(Sub()
                   Dim f = Ablak({"*.txt|True", "*.doc;*.pdf;|False"}, {"Munka|True|/tmp/a.txt¤/tmp/b¤", "Más|False|"}, {"Program|True|/tmp/p¤"})
                   ' The saved file separates fields with "<>". Ticking C2 and saving must change
                   ' only that filter's flag from False to True and leave every other byte the
                   ' same.
                   Dim eredeti = File.ReadAllText(Sajat & "szinkronizal.skr")
                   f.C2.Checked = True
                   f.ModifyToolStripMenuItem.PerformClick()
                   Dim mentett = File.ReadAllText(Sajat & "szinkronizal.skr")
                   Assert.Equal(eredeti.Replace("*.doc;*.pdf;<>False", "*.doc;*.pdf;<>True"), mentett)
                   ' Resetting the flag first proves that betolt sets it from the file rather than
                   ' leaving the old value.
                   f.elemekch(2) = False
                   f.betolt(Sajat & "szinkronizal.skr")
                   Assert.True(f.elemekch(2))
                   Assert.True(f.C2.Checked)
                   Assert.Equal("/tmp/p¤", f.szinkprogram(1))
                   Assert.Equal("Program", f.OptionCheckBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub HianyzoBeallitasfajlnalABetoltesHibatDob()
        Futtat(Sub()
                   Dim f = New Szinkronizalas.Form1()
                   ' Any exception type is accepted; the test only requires that a missing file is
                   ' not silently ignored.
                   Assert.ThrowsAny(Of Exception)(Sub() f.betolt(Sajat & "nincs.skr"))
               End Sub)
    End Sub
End Class
