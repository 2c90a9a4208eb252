' Shows file details for the rows of a two-folder comparison board under the mouse, and scrolls
' that board with the wheel. Each of the 25 slot labels per side passes its slot number, side
' letter and pointer position to ShowFileInfo on MouseMove. ShowFileInfo adds the shared scroll
' offset val to find the row in Rows, reads the files from disk and writes to folyamat, and in
' mode 1 also to the modpan pop-up. MouseLeave on any slot or panel calls HideInfoPanel.
' Form1.megjelen holds the display mode, set by three menu items that redraw via RefreshBoard.
' Wheel events funnel into golyo, which moves val and both scroll bars together and then redraws.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the modification dates and sizes for board row index + val in the folyamat text. In
    ''' display mode 1 it also shows a pop-up with the hovered side's date. side is "B" for the left
    ''' folder (ListBox1, Rows column 1) or "J" for the right folder (ListBox2, Rows column 3). x
    ''' and y are the label's Location plus the mouse offset inside it, so they are in the
    ''' coordinates of the label's parent, not of the label itself. The parameters have no type, so
    ''' they arrive as Object and are compared late-bound.
    ''' </summary>
    Private Sub ShowFileInfo(ByVal index, ByVal side, ByVal x, ByVal y)
        ' Both sides hold a file, so both modification dates and both sizes are shown. The size is
        ' bytes / 1024 rounded to three decimals. For example, 1000 bytes gives 976.5625 after the
        ' multiply, which rounds to 977 and shows as 0.977 KB. Math.Round sends an exact half to
        ' the even neighbour. Every call reads the disk. When no file exists at the joined folder +
        ' "\" + name path (deleted or renamed since the compare, or no folder selected), the error
        ' lands at nincs, which clears the info as leaving the slot does.
        On Error GoTo nincs
        ' The three Ifs test disjoint combinations of empty and non-empty names, so at most one of
        ' them writes folyamat. When both names at the row are empty, none of them matches, and
        ' the status text keeps whatever was last written there.
        If Rows(1, index + val) <> "" And Rows(3, index + val) <> "" Then folyamat.Text = "Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, index + val)).ToString & "  -  " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, index + val)).ToString & "                              Méret: " & Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & Elvalaszto & Rows(1, index + val)).Length / 1024 * 1000) / 1000 & " KB  -  " & Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & Elvalaszto & Rows(3, index + val)).Length / 1024 * 1000) / 1000 & " KB"
        ' Only the right file exists here, so only its path is read. The left half still gets a
        ' "nincs fájl" placeholder in each column, so the date and size parts keep the same layout
        ' as in the two-file case.
        If Rows(1, index + val) = "" And Rows(3, index + val) <> "" Then folyamat.Text = "Módosítva: nincs fájl  -  " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, index + val)).ToString & "                              Méret: nincs fájl  -  " & Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & Elvalaszto & Rows(3, index + val)).Length / 1024 * 1000) / 1000 & " KB"
        ' Mirror of the previous case: only the left file is read, and the right half of both
        ' columns shows the "nincs fájl" placeholder.
        If Rows(1, index + val) <> "" And Rows(3, index + val) = "" Then folyamat.Text = "Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, index + val)).ToString & "  -  nincs fájl                              Méret: " & Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & Elvalaszto & Rows(1, index + val)).Length / 1024 * 1000) / 1000 & " KB  -  nincs fájl"
        ' The status text above is written in every mode, but the pop-up appears only in mode 1.
        ' The pop-up is only moved and shown, never hidden here. If the hovered side's name is
        ' empty, modpan stays as it was, which is hidden after the last MouseLeave.
        If Form1.megjelen = 1 Then

            ' side is an Object compared late-bound with a string, and And evaluates both
            ' operands, so the Rows lookup runs even when side is "J".
            If side = "B" And Rows(1, index + val) <> "" Then
                ' This is a second disk read of the same file. If it fails, the jump to nincs also
                ' clears the folyamat text that was just written, so a vanished file blanks both
                ' the status line and the pop-up.
                modositva.Text = "Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, index + val)).ToString
                ' On the left side the panel opens 210 px left of the pointer and is clamped at 0.
                ' For example, x = 150 gives Left = 0 and x = 400 gives Left = 190.
                If x - 210 > 0 Then modpan.Left = x - 210 Else modpan.Left = 0
                ' The vertical offset is the same on both sides: 130 is added to y, so y = 40
                ' gives Top = 170. No clamp is applied vertically.
                modpan.Top = y + 130
                ' Visible is set after Left and Top, so the panel appears straight at its new
                ' place.
                modpan.Visible = True
            End If
            If side = "J" And Rows(3, index + val) <> "" Then
                ' This has the same error path as the left side: a missing right file lands at
                ' nincs and clears everything.
                modositva.Text = "Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, index + val)).ToString
                ' On the right side the panel opens 510 px right of the pointer, but its left edge
                ' never goes past Me.Width minus the panel width. For example, with Me.Width =
                ' 1280 and a panel 300 wide, x = 400 gives 910 and x = 600 gives 980. Me.Width
                ' is the outer width of the form, border included.
                If x + 510 < Me.Width - modpan.Size.Width Then modpan.Left = x + 510 Else modpan.Left = Me.Width - modpan.Size.Width
                ' Same 130 px downward offset as the left side.
                modpan.Top = y + 130
                modpan.Visible = True
            End If
        End If
        ' Without this exit, the success path would fall through into nincs and wipe the text and
        ' pop-up it just set.
        Exit Sub
' This is the error target of On Error GoTo. Any failure while reading a date or size ends the
' call here with the info cleared.
nincs:  HideInfoPanel()
    End Sub

    ''' <summary>
    ''' Every slot's MouseLeave and Panel1's and Panel2's MouseLeave call this, so leaving a slot
    ''' always removes both the pop-up and the status text. This file hides the pop-up nowhere else.
    ''' </summary>
    Private Sub HideInfoPanel()
        modpan.Visible = False
        folyamat.Text = ""
    End Sub



    ''' <summary>
    ''' The slot number is the visible row, and ShowFileInfo adds val to it. For example, slot 3
    ''' with val = 10 reads Rows(1, 13) on this side. The e offsets are label-relative, hence the
    ''' added Location.
    ''' </summary>
    Private Sub B1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel1.MouseMove
        ShowFileInfo(1, "B", BSlotLabel1.Location.X + e.X, BSlotLabel1.Location.Y + e.Y)
    End Sub

    Private Sub B2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel2.MouseMove
        ShowFileInfo(2, "B", BSlotLabel2.Location.X + e.X, BSlotLabel2.Location.Y + e.Y)
    End Sub

    Private Sub B3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel3.MouseMove
        ShowFileInfo(3, "B", BSlotLabel3.Location.X + e.X, BSlotLabel3.Location.Y + e.Y)
    End Sub

    Private Sub B4_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel4.MouseMove
        ShowFileInfo(4, "B", BSlotLabel4.Location.X + e.X, BSlotLabel4.Location.Y + e.Y)
    End Sub

    Private Sub B5_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel5.MouseMove
        ShowFileInfo(5, "B", BSlotLabel5.Location.X + e.X, BSlotLabel5.Location.Y + e.Y)
    End Sub

    Private Sub B6_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel6.MouseMove
        ShowFileInfo(6, "B", BSlotLabel6.Location.X + e.X, BSlotLabel6.Location.Y + e.Y)
    End Sub

    Private Sub B7_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel7.MouseMove
        ShowFileInfo(7, "B", BSlotLabel7.Location.X + e.X, BSlotLabel7.Location.Y + e.Y)
    End Sub

    Private Sub B8_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel8.MouseMove
        ShowFileInfo(8, "B", BSlotLabel8.Location.X + e.X, BSlotLabel8.Location.Y + e.Y)
    End Sub

    Private Sub B9_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel9.MouseMove
        ShowFileInfo(9, "B", BSlotLabel9.Location.X + e.X, BSlotLabel9.Location.Y + e.Y)
    End Sub

    Private Sub B10_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel10.MouseMove
        ShowFileInfo(10, "B", BSlotLabel10.Location.X + e.X, BSlotLabel10.Location.Y + e.Y)
    End Sub

    Private Sub B11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel11.MouseMove
        ShowFileInfo(11, "B", BSlotLabel11.Location.X + e.X, BSlotLabel11.Location.Y + e.Y)
    End Sub

    Private Sub B12_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel12.MouseMove
        ShowFileInfo(12, "B", BSlotLabel12.Location.X + e.X, BSlotLabel12.Location.Y + e.Y)
    End Sub

    Private Sub B13_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel13.MouseMove
        ShowFileInfo(13, "B", BSlotLabel13.Location.X + e.X, BSlotLabel13.Location.Y + e.Y)
    End Sub

    Private Sub B14_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel14.MouseMove
        ShowFileInfo(14, "B", BSlotLabel14.Location.X + e.X, BSlotLabel14.Location.Y + e.Y)
    End Sub

    Private Sub B15_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel15.MouseMove
        ShowFileInfo(15, "B", BSlotLabel15.Location.X + e.X, BSlotLabel15.Location.Y + e.Y)
    End Sub

    Private Sub B16_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel16.MouseMove
        ShowFileInfo(16, "B", BSlotLabel16.Location.X + e.X, BSlotLabel16.Location.Y + e.Y)
    End Sub

    Private Sub B17_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel17.MouseMove
        ShowFileInfo(17, "B", BSlotLabel17.Location.X + e.X, BSlotLabel17.Location.Y + e.Y)
    End Sub

    Private Sub B18_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel18.MouseMove
        ShowFileInfo(18, "B", BSlotLabel18.Location.X + e.X, BSlotLabel18.Location.Y + e.Y)
    End Sub

    Private Sub B19_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel19.MouseMove
        ShowFileInfo(19, "B", BSlotLabel19.Location.X + e.X, BSlotLabel19.Location.Y + e.Y)
    End Sub

    Private Sub B20_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel20.MouseMove
        ShowFileInfo(20, "B", BSlotLabel20.Location.X + e.X, BSlotLabel20.Location.Y + e.Y)
    End Sub

    ''' <summary>
    ''' Slot 22 follows 20 here, and 21's handler comes after 25. Handles binds each sub to its
    ''' label by name, so the order of the subs has no effect.
    ''' </summary>
    Private Sub B22_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel22.MouseMove
        ShowFileInfo(22, "B", BSlotLabel22.Location.X + e.X, BSlotLabel22.Location.Y + e.Y)
    End Sub

    Private Sub B23_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel23.MouseMove
        ShowFileInfo(23, "B", BSlotLabel23.Location.X + e.X, BSlotLabel23.Location.Y + e.Y)
    End Sub

    Private Sub B24_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel24.MouseMove
        ShowFileInfo(24, "B", BSlotLabel24.Location.X + e.X, BSlotLabel24.Location.Y + e.Y)
    End Sub

    Private Sub B25_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel25.MouseMove
        ShowFileInfo(25, "B", BSlotLabel25.Location.X + e.X, BSlotLabel25.Location.Y + e.Y)
    End Sub

    ''' <summary>
    ''' The slot 21 handler, placed after 25, works exactly like the others on this side.
    ''' </summary>
    Private Sub B21_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlotLabel21.MouseMove
        ShowFileInfo(21, "B", BSlotLabel21.Location.X + e.X, BSlotLabel21.Location.Y + e.Y)
    End Sub


    ''' <summary>
    ''' The leave handlers pass nothing. Whichever slot the pointer leaves, the shared pop-up and
    ''' status text are cleared as a whole.
    ''' </summary>
    Private Sub B1_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel1.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B2_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel2.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B3_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel3.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B4_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel4.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B5_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel5.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B6_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel6.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B7_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel7.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B8_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel8.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B9_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel9.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B10_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel10.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B11_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel11.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B12_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel12.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B13_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel13.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B14_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel14.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B15_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel15.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B16_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel16.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B17_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel17.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B18_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel18.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B19_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel19.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B20_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel20.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B22_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel22.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B23_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel23.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B24_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel24.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B25_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel25.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub B21_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlotLabel21.MouseLeave
        HideInfoPanel()
    End Sub

    ''' <summary>
    ''' The right side uses HoverLabel1 to HoverLabel19 and JSlotLabel20 to JSlotLabel25. Only the
    ''' passed number and "J" matter to ShowFileInfo, so the two label name families behave the
    ''' same.
    ''' </summary>
    Private Sub j1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel1.MouseMove
        ShowFileInfo(1, "J", HoverLabel1.Location.X + e.X, HoverLabel1.Location.Y + e.Y)
    End Sub

    Private Sub j2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel2.MouseMove
        ShowFileInfo(2, "J", HoverLabel2.Location.X + e.X, HoverLabel2.Location.Y + e.Y)
    End Sub

    Private Sub j3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel3.MouseMove
        ShowFileInfo(3, "J", HoverLabel3.Location.X + e.X, HoverLabel3.Location.Y + e.Y)
    End Sub

    Private Sub j4_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel4.MouseMove
        ShowFileInfo(4, "J", HoverLabel4.Location.X + e.X, HoverLabel4.Location.Y + e.Y)
    End Sub

    Private Sub j5_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel5.MouseMove
        ShowFileInfo(5, "J", HoverLabel5.Location.X + e.X, HoverLabel5.Location.Y + e.Y)
    End Sub

    Private Sub j6_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel6.MouseMove
        ShowFileInfo(6, "J", HoverLabel6.Location.X + e.X, HoverLabel6.Location.Y + e.Y)
    End Sub

    Private Sub j7_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel7.MouseMove
        ShowFileInfo(7, "J", HoverLabel7.Location.X + e.X, HoverLabel7.Location.Y + e.Y)
    End Sub

    Private Sub j8_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel8.MouseMove
        ShowFileInfo(8, "J", HoverLabel8.Location.X + e.X, HoverLabel8.Location.Y + e.Y)
    End Sub

    Private Sub j9_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel9.MouseMove
        ShowFileInfo(9, "J", HoverLabel9.Location.X + e.X, HoverLabel9.Location.Y + e.Y)
    End Sub

    Private Sub j10_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel10.MouseMove
        ShowFileInfo(10, "J", HoverLabel10.Location.X + e.X, HoverLabel10.Location.Y + e.Y)
    End Sub

    Private Sub j11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel11.MouseMove
        ShowFileInfo(11, "J", HoverLabel11.Location.X + e.X, HoverLabel11.Location.Y + e.Y)
    End Sub

    Private Sub j12_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel12.MouseMove
        ShowFileInfo(12, "J", HoverLabel12.Location.X + e.X, HoverLabel12.Location.Y + e.Y)
    End Sub

    Private Sub j13_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel13.MouseMove
        ShowFileInfo(13, "J", HoverLabel13.Location.X + e.X, HoverLabel13.Location.Y + e.Y)
    End Sub

    Private Sub j14_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel14.MouseMove
        ShowFileInfo(14, "J", HoverLabel14.Location.X + e.X, HoverLabel14.Location.Y + e.Y)
    End Sub

    Private Sub j15_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel15.MouseMove
        ShowFileInfo(15, "J", HoverLabel15.Location.X + e.X, HoverLabel15.Location.Y + e.Y)
    End Sub

    Private Sub j16_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel16.MouseMove
        ShowFileInfo(16, "J", HoverLabel16.Location.X + e.X, HoverLabel16.Location.Y + e.Y)
    End Sub

    Private Sub j17_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel17.MouseMove
        ShowFileInfo(17, "J", HoverLabel17.Location.X + e.X, HoverLabel17.Location.Y + e.Y)
    End Sub

    Private Sub j18_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel18.MouseMove
        ShowFileInfo(18, "J", HoverLabel18.Location.X + e.X, HoverLabel18.Location.Y + e.Y)
    End Sub

    Private Sub j19_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverLabel19.MouseMove
        ShowFileInfo(19, "J", HoverLabel19.Location.X + e.X, HoverLabel19.Location.Y + e.Y)
    End Sub

    ''' <summary>
    ''' From slot 20 on, the right-side labels are the JSlotLabel controls. The slot number still
    ''' maps to Rows(3, slot + val).
    ''' </summary>
    Private Sub j20_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JSlotLabel20.MouseMove
        ShowFileInfo(20, "J", JSlotLabel20.Location.X + e.X, JSlotLabel20.Location.Y + e.Y)
    End Sub

    Private Sub j22_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JSlotLabel22.MouseMove
        ShowFileInfo(22, "J", JSlotLabel22.Location.X + e.X, JSlotLabel22.Location.Y + e.Y)
    End Sub

    Private Sub j23_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JSlotLabel23.MouseMove
        ShowFileInfo(23, "J", JSlotLabel23.Location.X + e.X, JSlotLabel23.Location.Y + e.Y)
    End Sub

    Private Sub j24_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JSlotLabel24.MouseMove
        ShowFileInfo(24, "J", JSlotLabel24.Location.X + e.X, JSlotLabel24.Location.Y + e.Y)
    End Sub

    Private Sub j25_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JSlotLabel25.MouseMove
        ShowFileInfo(25, "J", JSlotLabel25.Location.X + e.X, JSlotLabel25.Location.Y + e.Y)
    End Sub

    ''' <summary>
    ''' As on the left, slot 21's handler sits after 25, and that order changes nothing.
    ''' </summary>
    Private Sub j21_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JSlotLabel21.MouseMove
        ShowFileInfo(21, "J", JSlotLabel21.Location.X + e.X, JSlotLabel21.Location.Y + e.Y)
    End Sub

    ''' <summary>
    ''' These leave handlers clear the same shared state as the left-side ones, so side does not
    ''' matter when the pointer leaves.
    ''' </summary>
    Private Sub j1_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel1.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j2_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel2.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j3_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel3.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j4_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel4.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j5_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel5.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j6_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel6.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j7_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel7.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j8_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel8.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j9_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel9.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j10_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel10.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j11_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel11.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j12_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel12.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j13_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel13.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j14_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel14.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j15_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel15.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j16_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel16.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j17_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel17.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j18_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel18.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j19_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverLabel19.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j20_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JSlotLabel20.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j22_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JSlotLabel22.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j23_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JSlotLabel23.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j24_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JSlotLabel24.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j25_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JSlotLabel25.MouseLeave
        HideInfoPanel()
    End Sub

    Private Sub j21_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JSlotLabel21.MouseLeave
        HideInfoPanel()
    End Sub

    ''' <summary>
    ''' Leaving the whole Panel1 container also clears the info, in addition to each label's own
    ''' MouseLeave.
    ''' </summary>
    Private Sub Panel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseLeave
        HideInfoPanel()
    End Sub

    ''' <summary>
    ''' Panel2 gets the same clearing as Panel1.
    ''' </summary>
    Private Sub Panel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseLeave
        HideInfoPanel()
    End Sub

    ''' <summary>
    ''' The checkmarks are rebuilt from Form1.megjelen rather than kept by the items themselves.
    ''' Mode 0 checks SssMenuItem, mode 1 checks RrrrMenuItem and mode 2 checks MmmmMenuItem. Each
    ''' branch clears the other two, so exactly one is checked. Any other value leaves the checks as
    ''' they were.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeállításokToolStripMenuItem1.Click
        If Form1.megjelen = 0 Then SssMenuItem.Checked = True : RrrrMenuItem.Checked = False : MmmmMenuItem.Checked = False
        If Form1.megjelen = 1 Then SssMenuItem.Checked = False : MmmmMenuItem.Checked = False : RrrrMenuItem.Checked = True
        If Form1.megjelen = 2 Then RrrrMenuItem.Checked = False : MmmmMenuItem.Checked = True : SssMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The same sync also runs on MouseMove, so the checks match Form1.megjelen as soon as the
    ''' pointer is over the menu, before any click.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BeállításokToolStripMenuItem1.MouseMove
        If Form1.megjelen = 0 Then SssMenuItem.Checked = True : RrrrMenuItem.Checked = False : MmmmMenuItem.Checked = False
        If Form1.megjelen = 1 Then SssMenuItem.Checked = False : MmmmMenuItem.Checked = False : RrrrMenuItem.Checked = True
        If Form1.megjelen = 2 Then RrrrMenuItem.Checked = False : MmmmMenuItem.Checked = True : SssMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Mode 0 is stored on Form1, so it is shared with code outside this form. RefreshBoard redraws
    ''' at once. ShowFileInfo then never shows the pop-up, because it does so only in mode 1.
    ''' </summary>
    Private Sub Soha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SssMenuItem.Click
        Form1.megjelen = 0 : RefreshBoard()
    End Sub

    ''' <summary>
    ''' Mode 1 is the only mode in which ShowFileInfo positions and shows modpan on hover.
    ''' </summary>
    Private Sub Ramutatasnal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RrrrMenuItem.Click
        Form1.megjelen = 1 : RefreshBoard()
    End Sub

    ''' <summary>
    ''' Mode 2 is stored and the board is redrawn. ShowFileInfo then writes only the status text,
    ''' since its pop-up branch checks for mode 1.
    ''' </summary>
    Private Sub Mindig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MmmmMenuItem.Click
        Form1.megjelen = 2 : RefreshBoard()
    End Sub

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The form, Panel1, Panel2 and StatusStrip1 each forward their wheel delta to golyo, so the
    ''' wheel scrolls the board wherever the pointer is among them.
    ''' </summary>
    Private Sub Form9_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        golyo(e.Delta)
    End Sub

    Private Sub Panel1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseWheel
        golyo(e.Delta)
    End Sub

    Private Sub Panel2_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseWheel
        golyo(e.Delta)
    End Sub

    Private Sub StatusStrip1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StatusStrip1.MouseWheel
        golyo(e.Delta)
    End Sub

    ''' <summary>
    ''' Scrolls both lists together by the wheel: a notch (delta 120) moves SmallChange rows, up for
    ''' a positive delta, no further than the bars reach (Maximum - LargeChange + 1). Nothing moves
    ''' while the board is locked, since a redraw then would rebuild Rows under masolas, or while
    ''' the bars are off.
    ''' </summary>
    Private Sub golyo(ByVal delta As Integer)
        ' uj is a Double because delta / 120 * SmallChange can be fractional. CInt then rounds it,
        ' with halves going to the even neighbour. For example, delta 60 with SmallChange 3 gives
        ' 1.5, which becomes 2 rows.
        Dim uj As Double
        If Panel1.Enabled = False Or VScrollBar1.Enabled = False Then Exit Sub
        ' A positive delta lowers val, which moves up the list. For example, val = 10, SmallChange
        ' = 3 and delta = 120 give 7, while delta = -240 gives 16.
        uj = val - CInt(delta / 120 * VScrollBar1.SmallChange)
        ' This is the largest value a scroll bar reaches by user input. For example, Maximum = 100
        ' and LargeChange = 25 cap uj at 76.
        If uj > VScrollBar1.Maximum - VScrollBar1.LargeChange + 1 Then uj = VScrollBar1.Maximum - VScrollBar1.LargeChange + 1
        ' The lower clamp keeps val from going negative when scrolling up near the top.
        If uj < 0 Then uj = 0
        ' val is stored first, so the bars and RefreshBoard all use the same clamped number.
        val = uj
        ' Assigning a Value outside Minimum..Maximum would throw. The clamps above keep it between
        ' 0 and Maximum - LargeChange + 1.
        VScrollBar1.Value = val
        ' The second bar gets the same value, so both lists show the same row window.
        VScrollBar2.Value = val
        ' The redraw happens last, after val and both bars agree, so the board reflects the new
        ' offset.
        RefreshBoard()
    End Sub

    Private Sub Form9_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Any resize, including a user restoring the window, puts the form back to maximized. So
        ' Me.Width, which ShowFileInfo uses to clamp the right-side pop-up, is the maximized
        ' width.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Form9_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

    End Sub
End Class
