Partial Public Class Form9
    Inherits Form

    ''' <summary>
    ''' Rebuilds the visible page from Entries. It filters the entries by the enabled directions
    ''' into Rows, fills 25 slots after offset val, may append modification times, and sets the
    ''' arrows and tooltips. It then leaves the filtered row count in _currentIndex and calls
    ''' befekete.
    ''' </summary>
    Private Sub RefreshBoard()
        ' b holds the direction code of the entry under inspection. It is read once so that all
        ' three comparisons below test the same value.
        Dim b As String
        ' j is declared Double but only ever holds whole numbers counting up from 1, so it picks
        ' exactly slot j as a Rows index. After the filter loop, j - 1 equals the number of kept
        ' rows.
        Dim j As Double
        ' These locals carry one slot's direction code at a time while its arrow image is chosen.
        ' Slots 1 to 9 each have their own variable, and from slot 10 on ret is reused. The reuse
        ' is harmless because ret is reassigned just before every test.
        Dim ret, ret1, rett2, rett3, rett4, retj1, retj2, retj3, rettj5 As String


        'stringek ürítése
        For _currentIndex = 1 To 100000
            ' Every slot is blanked first because the new filtered list can be shorter than the
            ' previous one. Without this, old rows would show past the new end, and the counting
            ' loop at the end would run on into them. This loop uses _currentIndex as its counter,
            ' so whatever value it held before is lost.
            Rows(1, _currentIndex) = ""
            ' Column 2 is the direction code, and both the filter loop and the closing count stop
            ' at its first empty value. Blanking it is therefore what marks the end of the list
            ' for them.
            Rows(2, _currentIndex) = ""
            ' Column 3 holds the right-hand name. Clearing it stops a shorter new list from
            ' showing stale right-hand names. The loop indexes up to 100000, so Rows must have at
            ' least that many slots in its second dimension.
            Rows(3, _currentIndex) = ""
        Next

        ' j is the next free slot in Rows. It advances only when an entry is kept, so kept entries
        ' are packed with no gaps. For example, entries J, B, S with only the J and S toggles on
        ' land in Rows slots 1 and 2.
        j = 1
        ' _currentIndex walks Entries from 1. The scan stops at the first entry whose direction
        ' code is empty, so Entries must be contiguous from index 1; any entry after such a gap is
        ' never shown.
        _currentIndex = 1

        'első irány tömb beírása a másodikba
        Do Until (Entries(2, _currentIndex) = "")
            ' Only column 2 of Entries is read for every entry. Columns 1 and 3 are read only when
            ' the entry is kept.
            b = Entries(2, _currentIndex)

            ' A code other than "J", "B" or "S" matches no branch. That entry is dropped, but the
            ' scan continues.
            If b = "J" Then

                ' A direction is shown only while its picture box has the Fixed3D border.
                ' PictureBox1 governs "J", PictureBox2 governs "B" and PictureBox3 governs "S".
                ' All three columns are copied together so a row's names and code stay on the same
                ' index.
                If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                    ' Column 1 is the left-hand name and column 3 the right-hand name. The label
                    ' passes below read them in that meaning, resolving column 1 against ListBox1
                    ' and column 3 against ListBox2.
                    Rows(1, j) = Entries(1, _currentIndex)
                    Rows(2, j) = Entries(2, _currentIndex)
                    Rows(3, j) = Entries(3, _currentIndex)
                    ' j moves only here and in the two matching branches. An entry whose toggle is
                    ' off therefore leaves no empty row behind.
                    j = j + 1

                End If

            ElseIf b = "B" Then

                ' PictureBox2_Click flips this border between Fixed3D and FixedSingle. Clicking it
                ' therefore hides or shows the "B" rows on the next rebuild.
                If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then

                    Rows(1, j) = Entries(1, _currentIndex)
                    ' "B" rows take their place in the same j sequence as "J" and "S" rows, so the
                    ' page keeps the order of Entries whatever the direction.
                    Rows(2, j) = Entries(2, _currentIndex)
                    Rows(3, j) = Entries(3, _currentIndex)
                    j = j + 1
                End If

            ElseIf b = "S" Then

                ' Button3_Click sets all three picture boxes to Fixed3D before a compare starts,
                ' so a fresh result begins with every direction shown.
                If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then

                    Rows(1, j) = Entries(1, _currentIndex)
                    Rows(2, j) = Entries(2, _currentIndex)
                    Rows(3, j) = Entries(3, _currentIndex)
                    j = j + 1
                End If

            End If

            ' _currentIndex advances for every entry, kept or not, so it counts Entries positions
            ' while j counts Rows positions. For example, with J, B, S and only the J and S
            ' toggles on, _currentIndex ends at 4 and j at 3.
            _currentIndex = _currentIndex + 1
        Loop


        ' val is the page offset: slot k shows Rows(..., val + k). For example, val = 25 shows
        ' filtered rows 26 to 50. Slots past the end get the empty strings left by the clearing
        ' loop. Column 1 feeds the left-hand labels.
        BSlotLabel1.Text = Rows(1, val + 1)
        ' Slots 2 to 25 follow slot 1 with offsets val + 2 to val + 25. VScrollBar2_Scroll sets
        ' val from the bar's new value, so the bar maximum bounds it. With 40 rows and val at 24,
        ' slot 16 shows row 40 and slots 17 to 25 get empty strings.
        BSlotLabel2.Text = Rows(1, val + 2)
        BSlotLabel3.Text = Rows(1, val + 3)
        BSlotLabel4.Text = Rows(1, val + 4)
        BSlotLabel5.Text = Rows(1, val + 5)
        BSlotLabel6.Text = Rows(1, val + 6)
        BSlotLabel7.Text = Rows(1, val + 7)
        BSlotLabel8.Text = Rows(1, val + 8)
        BSlotLabel9.Text = Rows(1, val + 9)
        BSlotLabel10.Text = Rows(1, val + 10)
        BSlotLabel11.Text = Rows(1, val + 11)
        BSlotLabel12.Text = Rows(1, val + 12)
        BSlotLabel13.Text = Rows(1, val + 13)
        BSlotLabel14.Text = Rows(1, val + 14)
        BSlotLabel15.Text = Rows(1, val + 15)
        BSlotLabel16.Text = Rows(1, val + 16)
        BSlotLabel17.Text = Rows(1, val + 17)
        BSlotLabel18.Text = Rows(1, val + 18)
        BSlotLabel19.Text = Rows(1, val + 19)
        BSlotLabel20.Text = Rows(1, val + 20)
        BSlotLabel21.Text = Rows(1, val + 21)
        BSlotLabel22.Text = Rows(1, val + 22)
        BSlotLabel23.Text = Rows(1, val + 23)
        BSlotLabel24.Text = Rows(1, val + 24)
        BSlotLabel25.Text = Rows(1, val + 25)

        ' Column 3 feeds the right-hand labels. On this side, slots 20 to 25 are the JSlotLabel
        ' controls, not HoverLabel.
        HoverLabel1.Text = Rows(3, val + 1)
        HoverLabel2.Text = Rows(3, val + 2)
        HoverLabel3.Text = Rows(3, val + 3)
        HoverLabel4.Text = Rows(3, val + 4)
        HoverLabel5.Text = Rows(3, val + 5)
        HoverLabel6.Text = Rows(3, val + 6)
        HoverLabel7.Text = Rows(3, val + 7)
        HoverLabel8.Text = Rows(3, val + 8)
        HoverLabel9.Text = Rows(3, val + 9)
        HoverLabel10.Text = Rows(3, val + 10)
        HoverLabel11.Text = Rows(3, val + 11)
        HoverLabel12.Text = Rows(3, val + 12)
        HoverLabel13.Text = Rows(3, val + 13)
        HoverLabel14.Text = Rows(3, val + 14)
        HoverLabel15.Text = Rows(3, val + 15)
        HoverLabel16.Text = Rows(3, val + 16)
        HoverLabel17.Text = Rows(3, val + 17)
        HoverLabel18.Text = Rows(3, val + 18)
        HoverLabel19.Text = Rows(3, val + 19)
        JSlotLabel20.Text = Rows(3, val + 20)
        JSlotLabel21.Text = Rows(3, val + 21)
        JSlotLabel22.Text = Rows(3, val + 22)
        JSlotLabel23.Text = Rows(3, val + 23)
        JSlotLabel24.Text = Rows(3, val + 24)
        JSlotLabel25.Text = Rows(3, val + 25)

        ' Only when Form1.megjelen is 2 are modification times appended. Otherwise the plain names
        ' set above stay as they are, and so does a name whose file is gone since the compare.
        On Error Resume Next
        ' Under the On Error Resume Next set just above, a failing FileDateTime call abandons only
        ' the assignment it sits in. Every remaining slot is still tried after that.
        If Form1.megjelen = 2 Then
            ' innentől megpróbálom kiiratni és értelmezni

            If (Rows(1, val + 1) <> "") Then
                ' Left names are resolved against the folder selected in ListBox1. Empty slots are
                ' skipped, so no lookup is made on the bare folder path.
                BSlotLabel1.Text = Rows(1, val + 1) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 1)).ToString
            End If

            ' Each block below repeats slot 1's rule for the next offset. The time comes from
            ' FileDateTime(...).ToString, so its format follows the current culture.
            If (Rows(1, val + 2) <> "") Then
                BSlotLabel2.Text = Rows(1, val + 2) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 2)).ToString
            End If

            If (Rows(1, val + 3) <> "") Then
                BSlotLabel3.Text = Rows(1, val + 3) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 3)).ToString
            End If

            If (Rows(1, val + 4) <> "") Then
                BSlotLabel4.Text = Rows(1, val + 4) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 4)).ToString
            End If

            If (Rows(1, val + 5) <> "") Then
                BSlotLabel5.Text = Rows(1, val + 5) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 5)).ToString
            End If

            If (Rows(1, val + 6) <> "") Then
                BSlotLabel6.Text = Rows(1, val + 6) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 6)).ToString
            End If

            If (Rows(1, val + 7) <> "") Then
                BSlotLabel7.Text = Rows(1, val + 7) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 7)).ToString
            End If

            If (Rows(1, val + 8) <> "") Then
                BSlotLabel8.Text = Rows(1, val + 8) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 8)).ToString
            End If

            If (Rows(1, val + 9) <> "") Then
                BSlotLabel9.Text = Rows(1, val + 9) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 9)).ToString
            End If

            If (Rows(1, val + 10) <> "") Then
                BSlotLabel10.Text = Rows(1, val + 10) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 10)).ToString
            End If

            If (Rows(1, val + 11) <> "") Then
                BSlotLabel11.Text = Rows(1, val + 11) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 11)).ToString
            End If

            If (Rows(1, val + 12) <> "") Then
                BSlotLabel12.Text = Rows(1, val + 12) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 12)).ToString
            End If

            If (Rows(1, val + 13) <> "") Then
                BSlotLabel13.Text = Rows(1, val + 13) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 13)).ToString
            End If

            If (Rows(1, val + 14) <> "") Then
                BSlotLabel14.Text = Rows(1, val + 14) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 14)).ToString
            End If

            If (Rows(1, val + 15) <> "") Then
                BSlotLabel15.Text = Rows(1, val + 15) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 15)).ToString
            End If

            If (Rows(1, val + 16) <> "") Then
                BSlotLabel16.Text = Rows(1, val + 16) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 16)).ToString
            End If

            If (Rows(1, val + 17) <> "") Then
                BSlotLabel17.Text = Rows(1, val + 17) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 17)).ToString
            End If

            If (Rows(1, val + 18) <> "") Then
                BSlotLabel18.Text = Rows(1, val + 18) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 18)).ToString
            End If

            If (Rows(1, val + 19) <> "") Then
                BSlotLabel19.Text = Rows(1, val + 19) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 19)).ToString
            End If

            ' From slot 20 on, the left side still uses BSlotLabel controls. Only the right-hand
            ' side switches control names at that slot.
            If (Rows(1, val + 20) <> "") Then
                BSlotLabel20.Text = Rows(1, val + 20) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 20)).ToString
            End If

            If (Rows(1, val + 21) <> "") Then
                BSlotLabel21.Text = Rows(1, val + 21) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 21)).ToString
            End If

            If (Rows(1, val + 22) <> "") Then
                BSlotLabel22.Text = Rows(1, val + 22) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 22)).ToString
            End If

            If (Rows(1, val + 23) <> "") Then
                BSlotLabel23.Text = Rows(1, val + 23) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 23)).ToString
            End If

            If (Rows(1, val + 24) <> "") Then
                BSlotLabel24.Text = Rows(1, val + 24) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 24)).ToString
            End If

            If (Rows(1, val + 25) <> "") Then
                ' Slot 25 is the last left-hand label. val + 25 is also the highest Rows index the
                ' right-hand blocks below read.
                BSlotLabel25.Text = Rows(1, val + 25) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & Elvalaszto & Rows(1, val + 25)).ToString
            End If

            If (Rows(3, val + 1) <> "") Then
                ' Right names are resolved against the folder selected in ListBox2, under the same
                ' rules as the left side.
                HoverLabel1.Text = Rows(3, val + 1) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 1)).ToString
            End If

            ' The right-hand blocks mirror the left ones but read column 3 and join with
            ' ListBox2.SelectedItem. A right-hand name is therefore looked up only in the right
            ' folder.
            If (Rows(3, val + 2) <> "") Then
                HoverLabel2.Text = Rows(3, val + 2) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 2)).ToString
            End If

            If (Rows(3, val + 3) <> "") Then
                HoverLabel3.Text = Rows(3, val + 3) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 3)).ToString
            End If

            If (Rows(3, val + 4) <> "") Then
                HoverLabel4.Text = Rows(3, val + 4) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 4)).ToString
            End If

            If (Rows(3, val + 5) <> "") Then
                HoverLabel5.Text = Rows(3, val + 5) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 5)).ToString
            End If

            If (Rows(3, val + 6) <> "") Then
                HoverLabel6.Text = Rows(3, val + 6) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 6)).ToString
            End If

            If (Rows(3, val + 7) <> "") Then
                HoverLabel7.Text = Rows(3, val + 7) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 7)).ToString
            End If

            If (Rows(3, val + 8) <> "") Then
                HoverLabel8.Text = Rows(3, val + 8) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 8)).ToString
            End If

            If (Rows(3, val + 9) <> "") Then
                HoverLabel9.Text = Rows(3, val + 9) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 9)).ToString
            End If

            If (Rows(3, val + 10) <> "") Then
                HoverLabel10.Text = Rows(3, val + 10) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 10)).ToString
            End If

            If (Rows(3, val + 11) <> "") Then
                HoverLabel11.Text = Rows(3, val + 11) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 11)).ToString
            End If

            If (Rows(3, val + 12) <> "") Then
                HoverLabel12.Text = Rows(3, val + 12) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 12)).ToString
            End If

            If (Rows(3, val + 13) <> "") Then
                HoverLabel13.Text = Rows(3, val + 13) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 13)).ToString
            End If

            If (Rows(3, val + 14) <> "") Then
                HoverLabel14.Text = Rows(3, val + 14) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 14)).ToString
            End If

            If (Rows(3, val + 15) <> "") Then
                HoverLabel15.Text = Rows(3, val + 15) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 15)).ToString
            End If

            If (Rows(3, val + 16) <> "") Then
                HoverLabel16.Text = Rows(3, val + 16) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 16)).ToString
            End If

            If (Rows(3, val + 17) <> "") Then
                HoverLabel17.Text = Rows(3, val + 17) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 17)).ToString
            End If

            If (Rows(3, val + 18) <> "") Then
                HoverLabel18.Text = Rows(3, val + 18) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 18)).ToString
            End If

            If (Rows(3, val + 19) <> "") Then
                HoverLabel19.Text = Rows(3, val + 19) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 19)).ToString
            End If

            ' The time for slots 20 to 25 has to go to JSlotLabel20 to JSlotLabel25, the same
            ' controls the plain pass filled. Written anywhere else, those labels would keep only
            ' the plain name.
            If (Rows(3, val + 20) <> "") Then
                JSlotLabel20.Text = Rows(3, val + 20) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 20)).ToString
            End If

            If (Rows(3, val + 21) <> "") Then
                JSlotLabel21.Text = Rows(3, val + 21) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 21)).ToString
            End If

            If (Rows(3, val + 22) <> "") Then
                JSlotLabel22.Text = Rows(3, val + 22) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 22)).ToString
            End If

            If (Rows(3, val + 23) <> "") Then
                JSlotLabel23.Text = Rows(3, val + 23) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 23)).ToString
            End If

            If (Rows(3, val + 24) <> "") Then
                JSlotLabel24.Text = Rows(3, val + 24) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 24)).ToString
            End If

            If (Rows(3, val + 25) <> "") Then
                JSlotLabel25.Text = Rows(3, val + 25) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & Elvalaszto & Rows(3, val + 25)).ToString
            End If


        End If
        ' This ends the resume-next handling. An error in the arrow or tooltip code below is
        ' raised to the caller instead of being skipped.
        On Error GoTo 0


        ' Column 2 picks the arrow: "J" gives jobbra, "B" gives bal and "S" gives semmi. Any other
        ' value leaves the picture box showing the image it had before. This includes the empty
        ' code of a slot past the end.
        ret = Rows(2, val + 1)

        ' The arrow controls are P1 and P2 for slots 1 and 2, then ClickImage3 to ClickImage25
        ' from slot 3 on. Each one reads the same val + k as the labels in its row.
        If (ret = "J") Then
            P1.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            P1.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            P1.Image = My.Resources.semmi
        End If

        ret1 = Rows(2, val + 2)

        ' Slot 2's arrow follows slot 1's rule. An empty code matches none of the three tests, so
        ' P2 keeps whatever image it already had.
        If (ret1 = "J") Then
            P2.Image = My.Resources.jobbra
        ElseIf (ret1 = "B") Then
            P2.Image = My.Resources.bal
        ElseIf (ret1 = "S") Then
            P2.Image = My.Resources.semmi
        End If

        rett2 = Rows(2, val + 3)

        If (rett2 = "J") Then
            ClickImage3.Image = My.Resources.jobbra
        ElseIf (rett2 = "B") Then
            ClickImage3.Image = My.Resources.bal
        ElseIf (rett2 = "S") Then
            ClickImage3.Image = My.Resources.semmi
        End If

        rett3 = Rows(2, val + 4)

        If (rett3 = "J") Then
            ClickImage4.Image = My.Resources.jobbra
        ElseIf (rett3 = "B") Then
            ClickImage4.Image = My.Resources.bal
        ElseIf (rett3 = "S") Then
            ClickImage4.Image = My.Resources.semmi
        End If

        rett4 = Rows(2, val + 5)

        If (rett4 = "J") Then
            ClickImage5.Image = My.Resources.jobbra
        ElseIf (rett4 = "B") Then
            ClickImage5.Image = My.Resources.bal
        ElseIf (rett4 = "S") Then
            ClickImage5.Image = My.Resources.semmi
        End If

        retj1 = Rows(2, val + 6)

        If (retj1 = "J") Then
            ClickImage6.Image = My.Resources.jobbra
        ElseIf (retj1 = "B") Then
            ClickImage6.Image = My.Resources.bal
        ElseIf (retj1 = "S") Then
            ClickImage6.Image = My.Resources.semmi
        End If

        retj2 = Rows(2, val + 7)

        If (retj2 = "J") Then
            ClickImage7.Image = My.Resources.jobbra
        ElseIf (retj2 = "B") Then
            ClickImage7.Image = My.Resources.bal
        ElseIf (retj2 = "S") Then
            ClickImage7.Image = My.Resources.semmi
        End If

        retj3 = Rows(2, val + 8)

        If (retj3 = "J") Then
            ClickImage8.Image = My.Resources.jobbra
        ElseIf (retj3 = "B") Then
            ClickImage8.Image = My.Resources.bal
        ElseIf (retj3 = "S") Then
            ClickImage8.Image = My.Resources.semmi
        End If

        rettj5 = Rows(2, val + 9)

        If (rettj5 = "J") Then
            ClickImage9.Image = My.Resources.jobbra
        ElseIf (rettj5 = "B") Then
            ClickImage9.Image = My.Resources.bal
        ElseIf (rettj5 = "S") Then
            ClickImage9.Image = My.Resources.semmi
        End If

        ' From slot 10, ret is reused. It is overwritten before its test each time, so a code from
        ' the previous slot never decides this slot's arrow.
        ret = Rows(2, val + 10)

        If (ret = "J") Then
            ClickImage10.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage10.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage10.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 11)

        If (ret = "J") Then
            ClickImage11.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage11.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage11.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 12)

        If (ret = "J") Then
            ClickImage12.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage12.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage12.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 13)

        If (ret = "J") Then
            ClickImage13.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage13.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage13.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 14)

        If (ret = "J") Then
            ClickImage14.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage14.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage14.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 15)

        If (ret = "J") Then
            ClickImage15.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage15.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage15.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 16)

        If (ret = "J") Then
            ClickImage16.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage16.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage16.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 17)

        If (ret = "J") Then
            ClickImage17.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage17.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage17.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 18)

        If (ret = "J") Then
            ClickImage18.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage18.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage18.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 19)

        If (ret = "J") Then
            ClickImage19.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage19.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage19.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 20)

        If (ret = "J") Then
            ClickImage20.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage20.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage20.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 21)

        If (ret = "J") Then
            ClickImage21.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage21.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage21.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 22)

        If (ret = "J") Then
            ClickImage22.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage22.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage22.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 23)

        If (ret = "J") Then
            ClickImage23.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage23.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage23.Image = My.Resources.semmi
        End If

        ret = Rows(2, val + 24)

        If (ret = "J") Then
            ClickImage24.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage24.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage24.Image = My.Resources.semmi
        End If

        ' Slot 25 is the last arrow, which matches the last label slot filled above.
        ret = Rows(2, val + 25)

        If (ret = "J") Then
            ClickImage25.Image = My.Resources.jobbra
        ElseIf (ret = "B") Then
            ClickImage25.Image = My.Resources.bal
        ElseIf (ret = "S") Then
            ClickImage25.Image = My.Resources.semmi
        End If

        ' Tooltips are set only after the labels are final, so they include the modification time
        ' when one was appended. An empty label gets an empty tooltip.
        ToolTip1.SetToolTip(BSlotLabel1, BSlotLabel1.Text)
        ToolTip1.SetToolTip(BSlotLabel2, BSlotLabel2.Text)
        ToolTip1.SetToolTip(BSlotLabel3, BSlotLabel3.Text)
        ToolTip1.SetToolTip(BSlotLabel4, BSlotLabel4.Text)
        ToolTip1.SetToolTip(BSlotLabel5, BSlotLabel5.Text)
        ToolTip1.SetToolTip(BSlotLabel6, BSlotLabel6.Text)
        ToolTip1.SetToolTip(BSlotLabel7, BSlotLabel7.Text)
        ToolTip1.SetToolTip(BSlotLabel8, BSlotLabel8.Text)
        ToolTip1.SetToolTip(BSlotLabel9, BSlotLabel9.Text)
        ToolTip1.SetToolTip(BSlotLabel10, BSlotLabel10.Text)
        ToolTip1.SetToolTip(BSlotLabel11, BSlotLabel11.Text)
        ToolTip1.SetToolTip(BSlotLabel12, BSlotLabel12.Text)
        ToolTip1.SetToolTip(BSlotLabel13, BSlotLabel13.Text)
        ToolTip1.SetToolTip(BSlotLabel14, BSlotLabel14.Text)
        ToolTip1.SetToolTip(BSlotLabel15, BSlotLabel15.Text)
        ToolTip1.SetToolTip(BSlotLabel16, BSlotLabel16.Text)
        ToolTip1.SetToolTip(BSlotLabel17, BSlotLabel17.Text)
        ToolTip1.SetToolTip(BSlotLabel18, BSlotLabel18.Text)
        ToolTip1.SetToolTip(BSlotLabel19, BSlotLabel19.Text)
        ToolTip1.SetToolTip(BSlotLabel20, BSlotLabel20.Text)
        ToolTip1.SetToolTip(BSlotLabel21, BSlotLabel21.Text)
        ToolTip1.SetToolTip(BSlotLabel22, BSlotLabel22.Text)
        ToolTip1.SetToolTip(BSlotLabel23, BSlotLabel23.Text)
        ToolTip1.SetToolTip(BSlotLabel24, BSlotLabel24.Text)
        ToolTip1.SetToolTip(BSlotLabel25, BSlotLabel25.Text)

        ' The right-hand tooltips follow the right-hand label order. Like the labels, they switch
        ' to the JSlotLabel controls at slot 20.
        ToolTip1.SetToolTip(HoverLabel1, HoverLabel1.Text)
        ToolTip1.SetToolTip(HoverLabel2, HoverLabel2.Text)
        ToolTip1.SetToolTip(HoverLabel3, HoverLabel3.Text)
        ToolTip1.SetToolTip(HoverLabel4, HoverLabel4.Text)
        ToolTip1.SetToolTip(HoverLabel5, HoverLabel5.Text)
        ToolTip1.SetToolTip(HoverLabel6, HoverLabel6.Text)
        ToolTip1.SetToolTip(HoverLabel7, HoverLabel7.Text)
        ToolTip1.SetToolTip(HoverLabel8, HoverLabel8.Text)
        ToolTip1.SetToolTip(HoverLabel9, HoverLabel9.Text)
        ToolTip1.SetToolTip(HoverLabel10, HoverLabel10.Text)
        ToolTip1.SetToolTip(HoverLabel11, HoverLabel11.Text)
        ToolTip1.SetToolTip(HoverLabel12, HoverLabel12.Text)
        ToolTip1.SetToolTip(HoverLabel13, HoverLabel13.Text)
        ToolTip1.SetToolTip(HoverLabel14, HoverLabel14.Text)
        ToolTip1.SetToolTip(HoverLabel15, HoverLabel15.Text)
        ToolTip1.SetToolTip(HoverLabel16, HoverLabel16.Text)
        ToolTip1.SetToolTip(HoverLabel17, HoverLabel17.Text)
        ToolTip1.SetToolTip(HoverLabel18, HoverLabel18.Text)
        ToolTip1.SetToolTip(HoverLabel19, HoverLabel19.Text)
        ToolTip1.SetToolTip(JSlotLabel20, JSlotLabel20.Text)
        ToolTip1.SetToolTip(JSlotLabel21, JSlotLabel21.Text)
        ToolTip1.SetToolTip(JSlotLabel22, JSlotLabel22.Text)
        ToolTip1.SetToolTip(JSlotLabel23, JSlotLabel23.Text)
        ToolTip1.SetToolTip(JSlotLabel24, JSlotLabel24.Text)
        ToolTip1.SetToolTip(JSlotLabel25, JSlotLabel25.Text)

        ' Counts the filtered rows by finding the first empty code in Rows. This relies on the
        ' clearing loop having blanked everything after the last kept row. For example, three kept
        ' rows stop the loop at 4, and the step below leaves 3.
        _currentIndex = 1
        ' Only entries coded "J", "B" or "S" are copied, so every kept row has a non-empty code.
        ' This loop therefore stops exactly at j, and the count equals j - 1 from the filter loop.
        Do Until (Rows(2, _currentIndex) = "")

            _currentIndex = _currentIndex + 1

        Loop
        ' With no kept rows the loop stops at 1, and this step leaves 0. PollTimer_Tick reads
        ' _currentIndex after RefreshBoard returns and sets both scroll bar maxima from it,
        ' disabling the bars for 16 rows or fewer.
        _currentIndex = _currentIndex - 1

        ' befekete runs with _currentIndex holding the filtered row count and with all 25 slots,
        ' arrows and tooltips already set.
        Call befekete()

    End Sub

End Class
