' Lets the user build named extraction tasks, each holding a list of archive paths, and then
' extract the archives of the checked tasks into one chosen folder. Task names live in
' Form1.feladatoknev and the matching path lists in Form1.feladatok at the same index, with the
' first empty name ending the list. Each path list is one string in which every path is followed
' by "¤". Button6 copies this state into fields and starts BW1, whose run of out calls zippel for
' each archive. TIM re-enables the form once out sets veg. The fields i, filen and archivum are
' scratch values reused by many methods.
Imports Jscape.Ssh
Public Class kicsomagol
    Dim i As Integer
    Dim filen As String
    Dim archivum As String
    Dim j As Integer
    Dim hova As String
    Dim k As String
    Dim l As String
    ''' <summary>
    ''' Number of checked tasks when the run starts, used as the loop bound in out.
    ''' </summary>
    Dim kijeloltDb As Double
    ''' <summary>
    ''' Both arrays run from index 0 to 1000. They are refilled from Form1 by Button6_Click and then
    ''' read by out.
    ''' </summary>
    Public _archivePaths(1000), felnev(1000) As String
    ''' <summary>
    ''' Collection indexes start at 1, which is why out reads kijeloltNevek(i + 1).
    ''' </summary>
    Dim kijeloltNevek As New Collection
    ''' <summary>
    ''' Set True at the end of out on the worker thread and polled by TIM_Tick on the UI thread.
    ''' </summary>
    Dim veg As Boolean


    ''' <summary>
    ''' Opens the naming panel and locks the other controls until Button7, Enter or Button8 closes
    ''' it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CheckedListBox1.Enabled = False
        ListBox1.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Panel1.Visible = True
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' The new name goes into the first empty slot. Example: with "A","B","" the loop stops at i =
    ''' 2.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        'A kicsomagolások elnevezéséhez kell
        i = 0
        While Form1.feladatoknev(i) <> ""
            i = i + 1
        End While

        Form1.feladatoknev(i) = TextBox1.Text
        TextBox1.Text = ""
        CheckedListBox1.Enabled = True
        ListBox1.Enabled = True
        Button1.Enabled = True
        Panel1.Visible = False
        megcsinal()
        enabledosit()
    End Sub

    ''' <summary>
    ''' Button6 needs at least one checked task, Button2 and Button3 need a selected task, and
    ''' Button5 needs a selected archive.
    ''' </summary>
    Sub enabledosit()
        'Azokért a gombok aktívvá alakítása, kivéve az első 
        If CheckedListBox1.CheckedItems.Count > 0 Then
            Button6.Enabled = True
        Else
            Button6.Enabled = False
        End If

        If CheckedListBox1.SelectedItem <> "" Then
            Button2.Enabled = True
            Button3.Enabled = True
        Else
            Button3.Enabled = False
            Button2.Enabled = False
        End If

        If ListBox1.SelectedItem <> "" Then
            Button5.Enabled = True
        Else
            Button5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selecting index 0 raises SelectedIndexChanged, which already refreshes both lists. The
    ''' closing listbox1esit call covers the case where there are no tasks.
    ''' </summary>
    Sub megcsinal()
        'Fellíró rutin
        CheckedListBox1.Items.Clear()
        i = 0
        While Form1.feladatoknev(i) <> ""
            CheckedListBox1.Items.Add(Form1.feladatoknev(i))
            i = i + 1
        End While

        'Az első már mindenképen aktív lesz az ellenőrző boxban
        If CheckedListBox1.Items.Count > 0 Then
            Button2.Enabled = True
            CheckedListBox1.SelectedIndex = 0
        End If
        listbox1esit()
    End Sub

    ''' <summary>
    ''' Splits the selected task's string at each "¤". Example: "a.zip¤b.7z¤" gives "a.zip" and then
    ''' "b.7z".
    ''' </summary>
    Private Sub listbox1esit()
        ListBox1.Items.Clear()
        'Alsó listbox feltöltése, attól függően mit jelöl ki az ember
        If CheckedListBox1.SelectedItem <> "" Then
            filen = Form1.feladatok(CheckedListBox1.SelectedIndex)
            While filen <> ""
                archivum = ""
                While filen.Substring(0, 1) <> "¤"
                    archivum = archivum + filen.Substring(0, 1)
                    filen = filen.Substring(1)
                End While
                ' Drops the "¤" itself, so the next pass starts at the next path.
                filen = filen.Substring(1)
                ListBox1.Items.Add(archivum)
            End While
        End If

        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Does the same as Button7, but only for non-empty text. Its Button6 setting is then
    ''' recalculated by enabledosit.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        Select Case e.KeyValue
            Case Keys.Enter
                If TextBox1.Text <> "" Then
                    'A kicsomagolások elnevezéséhez kell
                    i = 0
                    While Form1.feladatoknev(i) <> ""
                        i = i + 1
                    End While

                    Form1.feladatoknev(i) = TextBox1.Text
                    TextBox1.Text = ""
                    CheckedListBox1.Enabled = True
                    ListBox1.Enabled = True
                    Button1.Enabled = True
                    Button6.Enabled = True
                    Panel1.Visible = False
                    megcsinal()
                    enabledosit()
                End If
        End Select
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        'Ha üres a feladat nevének megadására szolgáló sor, akkor a OK nevű gombot inaktiválni kel
        If TextBox1.Text <> "" Then
            Button7.Enabled = True
        Else
            Button7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the naming panel without adding a task.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        CheckedListBox1.Enabled = True
        ListBox1.Enabled = True
        Button1.Enabled = True
        Panel1.Visible = False
        megcsinal()
        enabledosit()
    End Sub

    ''' <summary>
    ''' Adds the chosen archives to both the list and the selected task's string. Each path gets a
    ''' "¤" terminator so listbox1esit and out can split it later.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error GoTo uzenet

        OpenFileDialog1.FileName = "*.zip; *.7z; *.gzip; *.bzip2; *.tar"
        OpenFileDialog1.Title = "Fájl hozzáadása"
        OpenFileDialog1.Filter = "Tömörített fájlok (*.zip; *.7z; *.gzip; *.bzip2; *.tar)|*.zip; *.7z; *.gzip; *.bzip2; *.tar"
        OpenFileDialog1.ShowDialog()
        ' These checks exit when FileName is still empty, "*.*" or the preset pattern, so that
        ' pattern is never stored as a path.
        If OpenFileDialog1.FileName = "" Then Exit Sub
        If OpenFileDialog1.FileName = "*.*" Then Exit Sub
        If OpenFileDialog1.FileName = "*.zip; *.7z; *.gzip; *.bzip2; *.tar" Then Exit Sub

        For i = 0 To OpenFileDialog1.FileNames.Length - 1
            'Ez alapján fogja hozzáadni mindegyik elemet, mint különállósuló kicsomagolandó fájl.
            filen = OpenFileDialog1.FileNames.GetValue(i)
            If filen <> "" Then
                ListBox1.Items.Add(filen)
                Form1.feladatok(CheckedListBox1.SelectedIndex) = Form1.feladatok(CheckedListBox1.SelectedIndex) + filen + "¤"
            End If
        Next
        Exit Sub
uzenet:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    Private Sub CheckedListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.Click
        listbox1esit()
        enabledosit()
    End Sub

    Private Sub CheckedListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.DoubleClick
        listbox1esit()
        enabledosit()
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        listbox1esit()
        enabledosit()
    End Sub

    ''' <summary>
    ''' Deletes the selected task by moving every later name and path string down one slot until the
    ''' empty end marker has been moved. Example: A,B,C,"" with B deleted becomes A,C,"".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            'A kicsomagolások törléséhez kell, a felhaszálói felületről
            'Kijelölve nem marad, legfelső lesz a kijelölt direkt
            i = CheckedListBox1.SelectedIndex
            While Form1.feladatoknev(i) <> ""
                Form1.feladatoknev(i) = Form1.feladatoknev(i + 1)
                Form1.feladatok(i) = Form1.feladatok(i + 1)
                i = i + 1
            End While
            megcsinal()
            enabledosit()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the selected task's string from every list entry except the selected one, adding
    ''' back the "¤" terminators. megcsinal then reloads both lists from Form1.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        filen = ""
        For i = 0 To ListBox1.Items.Count - 1
            If i <> ListBox1.SelectedIndex Then
                filen = filen & ListBox1.Items(i) & "¤"
            End If
        Next
        Form1.feladatok(CheckedListBox1.SelectedIndex) = filen
        megcsinal()
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        enabledosit()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        enabledosit()
    End Sub

    ''' <summary>
    ''' The worker reads only these copies and kijeloltNevek, not the controls or Form1, as it runs.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' outbet leaves hova empty when no folder was chosen, and in that case nothing is started.
        outbet()
        If hova <> "" Then
            kijeloltDb = CheckedListBox1.CheckedItems.Count
            ' The whole array is blanked first, so entries left from an earlier, longer task list
            ' cannot follow the new end marker.
            For i = 0 To 1000
                _archivePaths(i) = ""
            Next
            i = 0
            While Form1.feladatoknev(i) <> ""
                _archivePaths(i) = Form1.feladatok(i)
                i = i + 1
            End While
            For i = 0 To 1000
                felnev(i) = ""
            Next
            i = 0
            While Form1.feladatoknev(i) <> ""
                felnev(i) = Form1.feladatoknev(i)
                i = i + 1
            End While

            kijeloltNevek.Clear()
            For i = 0 To CheckedListBox1.CheckedItems.Count - 1
                kijeloltNevek.Add(CheckedListBox1.CheckedItems(i))
            Next
            ' The two group boxes stay disabled until TIM_Tick sees veg.
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            veg = False
            TIM.Enabled = True
            BW1.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' For each checked name, a linear search finds its index j in felnev. Example: checked "B"
    ''' with A,B gives j = 1. That task's string is then split at "¤" exactly as in listbox1esit,
    ''' and zippel is called once per archive.
    ''' </summary>
    Sub out()
        For i = 0 To kijeloltDb - 1
            j = 0
            While felnev(j) <> ""
                If felnev(j) = kijeloltNevek(i + 1) Then Exit While
                j = j + 1
            End While
            filen = _archivePaths(j)
            While filen <> ""
                archivum = ""
                While filen.Substring(0, 1) <> "¤"
                    archivum = archivum + filen.Substring(0, 1)
                    filen = filen.Substring(1)
                End While
                filen = filen.Substring(1)
                zippel()
            End While
        Next
        veg = True
    End Sub

    Private Sub outbet()
        filen = ""
        On Error GoTo uzenet
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            filen = FolderBrowserDialog1.SelectedPath
        End If
        ' D:\ is the preset path, so it counts as no choice, and so does a cancel.
        If FolderBrowserDialog1.SelectedPath = "D:\" Then filen = ""
        hova = filen
        Exit Sub
uzenet:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
        Exit Sub
    End Sub

    ''' <summary>
    ''' l loses characters from its end up to and including the last ".". Example: "a.tar" gives
    ''' "a". The next loop moves the characters after the last Elvalaszto into k.
    ''' </summary>
    Private Sub zippel()
        Dim PROCARR(11) As String
        l = archivum
        While l.Substring(Len(l) - 1) <> "."
            l = l.Substring(0, Len(l) - 1)
        End While

        l = l.Substring(0, Len(l) - 1)
        k = ""
        While l.Substring(Len(l) - 1) <> Elvalaszto
            k = l.Substring(Len(l) - 1) + k
            l = l.Substring(0, Len(l) - 1)
        End While

        ' Creates the destination folder if it does not exist yet.
        If Not My.Computer.FileSystem.DirectoryExists(hova) Then MkDir(hova)

        ' Builds the 7za command: the quoted program path, " x ", the quoted archive, and then "
        ' -o" joined directly to the quoted destination, followed by " -r -y". In 7-Zip, x
        ' extracts with full paths and -y answers yes to all prompts.
        PROCARR(0) = Convert.ToChar(34)
        PROCARR(1) = "C:/Program Files/zenmevex/7za"
        PROCARR(2) = Convert.ToChar(34)
        PROCARR(3) = " x "
        PROCARR(4) = Convert.ToChar(34)
        PROCARR(5) = archivum
        PROCARR(6) = Convert.ToChar(34)
        PROCARR(7) = " -o"
        PROCARR(8) = Convert.ToChar(34)
        PROCARR(9) = hova
        PROCARR(10) = Convert.ToChar(34)
        PROCARR(11) = " -r -y"
        ' With Wait set to False, Shell returns without waiting, so out moves to the next archive
        ' while earlier extractions may still be running.
        Shell(String.Concat(PROCARR), AppWinStyle.Hide, False, -1)
    End Sub

    ''' <summary>
    ''' Runs out off the UI thread. It reads only the copied arrays, kijeloltNevek, kijeloltDb and
    ''' hova.
    ''' </summary>
    Private Sub BW1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW1.DoWork
        out()
    End Sub

    ''' <summary>
    ''' Once out has finished, this clears veg, unlocks the group boxes and stops polling.
    ''' </summary>
    Private Sub TIM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIM.Tick
        If veg = True Then
            veg = False
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            TIM.Enabled = False
        End If
    End Sub
End Class
