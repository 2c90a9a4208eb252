''' <summary>
''' The schedule settings. Button12 of Form1 fills the controls and ritkment/gyakment before
''' ShowDialog; OK writes them back to the main window.
''' </summary>
Public Class Form7
    ''' <summary>
    ''' The folders of the rare and the frequent backup. Form1 may hand over "" while Label5 and
    ''' Label1 show its "C:/" default; an empty folder stays empty until one is chosen here.
    ''' </summary>
    Public ritkment As String
    Public gyakment As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FolderBrowserDialog1.Description = "Válassza ki a ritka mentés helyét!"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ritkment = FolderBrowserDialog1.SelectedPath
            Label5.Text = "Mentés helye: " & ritkment
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FolderBrowserDialog1.Description = "Válassza ki a gyakori mentés helyét!"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            gyakment = FolderBrowserDialog1.SelectedPath
            Label1.Text = "Mentés helye: " & gyakment
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim fo As Form1 = foablak()
        ' A list with nothing chosen leaves its value as it was.
        If ComboBox1.SelectedIndex <> -1 Then fo.idozit = ComboBox1.Text
        ' "7:00" gives 7, "05" gives 5.
        If ComboBox2.SelectedIndex <> -1 Then fo.Hours = ComboBox2.Text.Substring(0, InStr(ComboBox2.Text, ":") - 1)
        If ComboBox3.SelectedIndex <> -1 Then fo.perc = ComboBox3.Text
        fo.utana = CheckBox1.Checked
        fo.RareSyncEnabled = CheckBox2.Checked
        fo.FrequentSyncEnabled = CheckBox3.Checked
        fo.FrequentCount = NumericUpDown1.Value
        If ComboBox6.SelectedIndex <> -1 Then fo.FrequentSchedule = ComboBox6.Text
        fo.hovamentritka = ritkment
        fo.hovamentgyakori = gyakment
        kijeloltek(fo)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The scheduled backup copies what is ticked in the main window now: feladat gets szink(i) of
    ''' each ticked task and program gets szinkprogram(i) of each ticked program, every one closed
    ''' by ";" (CopyTaskAndProgramFiles reads them that way). Filter is "*.*;" while the main
    ''' window's filter is off, otherwise the ticked filter entries, each closed by ";".
    ''' </summary>
    Private Sub kijeloltek(ByVal fo As Form1)
        Dim i As Integer
        Dim szuro As String

        fo.feladat = ""
        i = 1
        While i <= 1000 AndAlso fo.FileItems(i) <> ""
            If fo.fich(i) = True Then fo.feladat = fo.feladat & fo.szink(i) & ";"
            i = i + 1
        End While

        fo.program = ""
        i = 1
        While i <= 1000 AndAlso fo.PathItems(i) <> ""
            If fo.pich(i) = True Then fo.program = fo.program & fo.szinkprogram(i) & ";"
            i = i + 1
        End While

        If fo.CheckBox2.Checked = False Then
            fo.Filter = "*.*;"
        Else
            szuro = ""
            i = 1
            While i <= 1000 AndAlso fo.elemek(i) <> ""
                If fo.elemekch(i) = True Then
                    ' An entry such as "*.doc;*.docx;" already ends with ";", "*.pdf" gets one.
                    szuro = szuro & fo.elemek(i)
                    If szuro.Substring(Len(szuro) - 1) <> ";" Then szuro = szuro & ";"
                End If
                i = i + 1
            End While
            fo.Filter = szuro
        End If
    End Sub
End Class
