''' <summary>
''' Edits the paths of one task or program entry (Form1.szink(i) or Form1.szinkprogram(i)): a
''' "¤"-closed list of files and folders, read and written through lista.
''' </summary>
Public Class szerkeszt

    ''' <summary>
    ''' The getter writes each item followed by "¤", so items "a" and "b" give "a¤b¤" and an empty
    ''' list gives "". The setter splits on "¤" and drops empty pieces, so the trailing separator
    ''' round-trips without adding a blank item.
    ''' </summary>
    Public Property lista() As String
        Get
            Dim s As String = ""
            For Each f As String In ListBox1.Items
                s = s & f & "¤"
            Next
            Return s
        End Get
        Set(ByVal value As String)
            ListBox1.Items.Clear()
            ' Appending "" turns Nothing into "", so setting Nothing just clears the list instead
            ' of failing on Split.
            For Each f As String In (value & "").Split("¤"c)
                If f <> "" Then ListBox1.Items.Add(f)
            Next
            ' After Clear nothing is selected, so removal stays off until
            ' ListBox1_SelectedIndexChanged enables it.
            Button3.Enabled = False
        End Set
    End Property

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Every returned name is appended as it is; names already in the list are not checked for,
        ' so duplicates can be added.
        ListBox1.Items.AddRange(OpenFileDialog1.FileNames)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ListBox1.Items.Add(FolderBrowserDialog1.SelectedPath)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' This relies on Button3 being enabled only while SelectedIndex >= 0, because RemoveAt(-1)
        ' would throw.
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Button3.Enabled = ListBox1.SelectedIndex >= 0
    End Sub

End Class
