Imports System.Collections.ObjectModel

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a click on a slot. side "b" toggles SelectedRight, side "j" toggles SelectedLeft,
    ''' and any other value does nothing. The arguments are Object, so the comparisons and the
    ''' Select Case are late bound. A click on a slot with empty text changes nothing, including the
    ''' anchor.
    ''' </summary>
    Private Sub lny(ByVal slot As Object, ByVal side As Object)
        ' hasText is the only gate for everything after the two Select blocks. It starts False and
        ' only a matching case sets it, so a side other than "b" or "j", a slot outside 1 to 25,
        ' or an empty label ends the call with no selection, anchor or colour changed.
        Dim hasText As Boolean = False
        ' Only the label of the clicked slot on this side is tested; for the clicked slot itself,
        ' whether its row holds data in Rows is not consulted.
        If side = "b" Then
            ' Select Case compares slot with the integer cases; a value matching none of 1 to 25
            ' leaves the block with hasText still False.
            Select Case slot
                Case 1
                    ' VB ranks = above Not, so this reads Not (Text = ""): any non-empty text,
                    ' even a single space, counts as text.
                    If Not BSlotLabel1.Text = "" Then hasText = True
                Case 2
                    If Not BSlotLabel2.Text = "" Then hasText = True
                Case 3
                    If Not BSlotLabel3.Text = "" Then hasText = True
                Case 4
                    If Not BSlotLabel4.Text = "" Then hasText = True
                Case 5
                    If Not BSlotLabel5.Text = "" Then hasText = True
                Case 6
                    If Not BSlotLabel6.Text = "" Then hasText = True
                Case 7
                    If Not BSlotLabel7.Text = "" Then hasText = True
                Case 8
                    If Not BSlotLabel8.Text = "" Then hasText = True
                Case 9
                    If Not BSlotLabel9.Text = "" Then hasText = True
                Case 10
                    If Not BSlotLabel10.Text = "" Then hasText = True
                Case 11
                    If Not BSlotLabel11.Text = "" Then hasText = True
                Case 12
                    If Not BSlotLabel12.Text = "" Then hasText = True
                Case 13
                    If Not BSlotLabel13.Text = "" Then hasText = True
                Case 14
                    If Not BSlotLabel14.Text = "" Then hasText = True
                Case 15
                    If Not BSlotLabel15.Text = "" Then hasText = True
                Case 16
                    If Not BSlotLabel16.Text = "" Then hasText = True
                Case 17
                    If Not BSlotLabel17.Text = "" Then hasText = True
                Case 18
                    If Not BSlotLabel18.Text = "" Then hasText = True
                Case 19
                    If Not BSlotLabel19.Text = "" Then hasText = True
                Case 20
                    If Not BSlotLabel20.Text = "" Then hasText = True
                Case 21
                    If Not BSlotLabel21.Text = "" Then hasText = True
                Case 22
                    If Not BSlotLabel22.Text = "" Then hasText = True
                Case 23
                    If Not BSlotLabel23.Text = "" Then hasText = True
                Case 24
                    If Not BSlotLabel24.Text = "" Then hasText = True
                Case 25
                    If Not BSlotLabel25.Text = "" Then hasText = True
            End Select
        End If
        ' Slots 1 to 19 read HoverLabel1 to HoverLabel19, and slots 20 to 25 read JSlotLabel20 to
        ' JSlotLabel25. Moving a label on the form needs the matching case changed here.
        If side = "j" Then
            ' The left column's check. Its labels come from two name series, so each case must
            ' name the label that actually sits in that row.
            Select Case slot
                Case 1
                    If Not HoverLabel1.Text = "" Then hasText = True
                Case 2
                    If Not HoverLabel2.Text = "" Then hasText = True
                Case 3
                    If Not HoverLabel3.Text = "" Then hasText = True
                Case 4
                    If Not HoverLabel4.Text = "" Then hasText = True
                Case 5
                    If Not HoverLabel5.Text = "" Then hasText = True
                Case 6
                    If Not HoverLabel6.Text = "" Then hasText = True
                Case 7
                    If Not HoverLabel7.Text = "" Then hasText = True
                Case 8
                    If Not HoverLabel8.Text = "" Then hasText = True
                Case 9
                    If Not HoverLabel9.Text = "" Then hasText = True
                Case 10
                    If Not HoverLabel10.Text = "" Then hasText = True
                Case 11
                    If Not HoverLabel11.Text = "" Then hasText = True
                Case 12
                    If Not HoverLabel12.Text = "" Then hasText = True
                Case 13
                    If Not HoverLabel13.Text = "" Then hasText = True
                Case 14
                    If Not HoverLabel14.Text = "" Then hasText = True
                Case 15
                    If Not HoverLabel15.Text = "" Then hasText = True
                Case 16
                    If Not HoverLabel16.Text = "" Then hasText = True
                Case 17
                    If Not HoverLabel17.Text = "" Then hasText = True
                Case 18
                    If Not HoverLabel18.Text = "" Then hasText = True
                Case 19
                    If Not HoverLabel19.Text = "" Then hasText = True
                Case 20
                    ' From slot 20 on, the labels are the JSlotLabel series, the same ones
                    ' befekete paints for rows 20 to 25.
                    If Not JSlotLabel20.Text = "" Then hasText = True
                Case 21
                    If Not JSlotLabel21.Text = "" Then hasText = True
                Case 22
                    If Not JSlotLabel22.Text = "" Then hasText = True
                Case 23
                    If Not JSlotLabel23.Text = "" Then hasText = True
                Case 24
                    If Not JSlotLabel24.Text = "" Then hasText = True
                Case 25
                    If Not JSlotLabel25.Text = "" Then hasText = True
            End Select
        End If
        ' Everything below works on absolute indexes val + slot, so a slot on screen and an entry
        ' in SelectedRight or SelectedLeft agree only while val is the offset of the rows now
        ' shown.
        If hasText Then
            ' The two side branches are separate Ifs on the same value and only one can match, so
            ' one click changes at most one column.
            If side = "b" Then
                ' lenyom holds whether Shift is down, as the key handlers at the end of this class
                ' set it. A plain click flips the single entry: with val 0 and slot 5,
                ' SelectedRight(5) goes from False to True or back.
                If lenyom = False Then
                    ' Slot numbers are relative to the visible rows. val is added to get the
                    ' absolute index, e.g. val 25 and slot 3 give index 28. The arrays must be
                    ' sized for val plus 25.
                    If SelectedRight(val + slot) = True Then
                        SelectedRight(val + slot) = False
                    Else
                        SelectedRight(val + slot) = True
                    End If
                Else
                    ' Zero means no anchor yet. The first Shift-click changes nothing and only
                    ' records the anchor. The anchor is shared by both columns, so a Shift-click
                    ' on one side measures from the last click on either side.
                    If hollenyom > 0 Then
                        ' holfelenged is the absolute index of this click and is the far end of
                        ' the range; with val 50 and slot 2 it is 52.
                        holfelenged = val + slot
                        ' The test is strictly less than, so a Shift-click on the anchor itself
                        ' goes to the other branch, where the loop is empty.
                        If hollenyom < holfelenged Then
                            ' Anchor below the click: anchor 4, click 7 toggles 5, 6 and 7. The
                            ' anchor slot is excluded because its own click already toggled it.
                            For _currentIndex = hollenyom + 1 To holfelenged
                                ' Each entry in the range flips on its own, so a range over mixed
                                ' entries inverts them rather than selecting them all: with 5
                                ' selected and 6, 7 not, anchor 4 and click 7 leave 5 cleared and
                                ' 6, 7 selected.
                                If SelectedRight(_currentIndex) = True Then
                                    SelectedRight(_currentIndex) = False
                                Else
                                    ' Selected entries in the range are cleared. Unselected ones
                                    ' are set only when Rows(1, i) holds text, so empty rows never
                                    ' become selected by a range.
                                    If Not Rows(1, _currentIndex) = "" Then SelectedRight(_currentIndex) = True
                                End If
                            Next
                        Else
                            ' Anchor above the click: anchor 7, click 4 toggles 4, 5 and 6. When
                            ' anchor and click are equal, this runs from h to h-1, so nothing
                            ' changes.
                            For _currentIndex = holfelenged To hollenyom - 1
                                ' This direction includes the clicked index and stops one short of
                                ' the anchor, mirroring the other branch, which leaves out the
                                ' anchor at its low end.
                                If SelectedRight(_currentIndex) = True Then
                                    SelectedRight(_currentIndex) = False
                                Else
                                    ' Rows(1, i) is read at the absolute index, so Rows needs
                                    ' entries for every index from 1 to val plus 25, just like
                                    ' SelectedRight.
                                    If Not Rows(1, _currentIndex) = "" Then SelectedRight(_currentIndex) = True
                                End If
                            Next
                        End If
                    End If
                End If
                ' The anchor is updated after every click that hits text, plain or shifted, so the
                ' next Shift-click ranges from here.
                hollenyom = val + slot
                ' All 50 visible labels are repainted, since a range may have changed rows other
                ' than the clicked one. Entries outside the visible rows change too but show only
                ' when befekete runs with a val that brings them into view.
                befekete()
            End If
            ' The left branch repeats the right one step for step, with SelectedLeft in place of
            ' SelectedRight and row 3 of Rows in place of row 1.
            If side = "j" Then
                ' Plain click on the left column: only SelectedLeft(val + slot) flips.
                If lenyom = False Then
                    If SelectedLeft(val + slot) = True Then
                        SelectedLeft(val + slot) = False
                    Else
                        SelectedLeft(val + slot) = True
                    End If
                Else
                    ' This reads the same shared hollenyom, so after a right-column click sets the
                    ' anchor to 10, a Shift-click on left index 14 toggles SelectedLeft 11 to 14.
                    If hollenyom > 0 Then
                        holfelenged = val + slot
                        If hollenyom < holfelenged Then
                            For _currentIndex = hollenyom + 1 To holfelenged
                                If SelectedLeft(_currentIndex) = True Then
                                    SelectedLeft(_currentIndex) = False
                                Else
                                    ' The left list checks row 3 of Rows, where the right list
                                    ' checks row 1. Only the clicked slot's label is tested for
                                    ' text; the slots in between are tested through Rows.
                                    If Not Rows(3, _currentIndex) = "" Then SelectedLeft(_currentIndex) = True
                                End If
                            Next
                        Else
                            ' Anchor above the click: anchor 30 and click 27 toggle 27, 28 and 29;
                            ' equal values give an empty loop.
                            For _currentIndex = holfelenged To hollenyom - 1
                                If SelectedLeft(_currentIndex) = True Then
                                    SelectedLeft(_currentIndex) = False
                                Else
                                    ' Row 3 of Rows is consulted only when an entry would become
                                    ' selected; clearing a selected entry needs no text.
                                    If Not Rows(3, _currentIndex) = "" Then SelectedLeft(_currentIndex) = True
                                End If
                            Next
                        End If
                    End If
                End If
                ' Same anchor update as the right column, so the next Shift-click on either side
                ' starts from this left index.
                hollenyom = val + slot
                ' Repaints both columns, as after a right-column click.
                befekete()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Paints the selection of the 25 visible rows: a selected slot is black with white text, the
    ''' others white with black text. The left slots follow SelectedRight and the right slots
    ''' SelectedLeft, both at val + slot, as lny sets them.
    ''' </summary>
    Private Sub befekete()
        ' In a single-line If, every statement after Then up to Else belongs to the Then part and
        ' every statement after Else to the Else part, so each line sets both colours together.
        ' The index is val + n, so the colours follow whatever rows val points at when this runs.
        If SelectedRight(val + 1) = True Then BSlotLabel1.BackColor = Color.Black : BSlotLabel1.ForeColor = Color.White Else BSlotLabel1.BackColor = Color.White : BSlotLabel1.ForeColor = Color.Black
        If SelectedRight(val + 2) = True Then BSlotLabel2.BackColor = Color.Black : BSlotLabel2.ForeColor = Color.White Else BSlotLabel2.BackColor = Color.White : BSlotLabel2.ForeColor = Color.Black
        If SelectedRight(val + 3) = True Then BSlotLabel3.BackColor = Color.Black : BSlotLabel3.ForeColor = Color.White Else BSlotLabel3.BackColor = Color.White : BSlotLabel3.ForeColor = Color.Black
        If SelectedRight(val + 4) = True Then BSlotLabel4.BackColor = Color.Black : BSlotLabel4.ForeColor = Color.White Else BSlotLabel4.BackColor = Color.White : BSlotLabel4.ForeColor = Color.Black
        If SelectedRight(val + 5) = True Then BSlotLabel5.BackColor = Color.Black : BSlotLabel5.ForeColor = Color.White Else BSlotLabel5.BackColor = Color.White : BSlotLabel5.ForeColor = Color.Black
        If SelectedRight(val + 6) = True Then BSlotLabel6.BackColor = Color.Black : BSlotLabel6.ForeColor = Color.White Else BSlotLabel6.BackColor = Color.White : BSlotLabel6.ForeColor = Color.Black
        If SelectedRight(val + 7) = True Then BSlotLabel7.BackColor = Color.Black : BSlotLabel7.ForeColor = Color.White Else BSlotLabel7.BackColor = Color.White : BSlotLabel7.ForeColor = Color.Black
        If SelectedRight(val + 8) = True Then BSlotLabel8.BackColor = Color.Black : BSlotLabel8.ForeColor = Color.White Else BSlotLabel8.BackColor = Color.White : BSlotLabel8.ForeColor = Color.Black
        If SelectedRight(val + 9) = True Then BSlotLabel9.BackColor = Color.Black : BSlotLabel9.ForeColor = Color.White Else BSlotLabel9.BackColor = Color.White : BSlotLabel9.ForeColor = Color.Black
        If SelectedRight(val + 10) = True Then BSlotLabel10.BackColor = Color.Black : BSlotLabel10.ForeColor = Color.White Else BSlotLabel10.BackColor = Color.White : BSlotLabel10.ForeColor = Color.Black
        If SelectedRight(val + 11) = True Then BSlotLabel11.BackColor = Color.Black : BSlotLabel11.ForeColor = Color.White Else BSlotLabel11.BackColor = Color.White : BSlotLabel11.ForeColor = Color.Black
        If SelectedRight(val + 12) = True Then BSlotLabel12.BackColor = Color.Black : BSlotLabel12.ForeColor = Color.White Else BSlotLabel12.BackColor = Color.White : BSlotLabel12.ForeColor = Color.Black
        If SelectedRight(val + 13) = True Then BSlotLabel13.BackColor = Color.Black : BSlotLabel13.ForeColor = Color.White Else BSlotLabel13.BackColor = Color.White : BSlotLabel13.ForeColor = Color.Black
        If SelectedRight(val + 14) = True Then BSlotLabel14.BackColor = Color.Black : BSlotLabel14.ForeColor = Color.White Else BSlotLabel14.BackColor = Color.White : BSlotLabel14.ForeColor = Color.Black
        If SelectedRight(val + 15) = True Then BSlotLabel15.BackColor = Color.Black : BSlotLabel15.ForeColor = Color.White Else BSlotLabel15.BackColor = Color.White : BSlotLabel15.ForeColor = Color.Black
        If SelectedRight(val + 16) = True Then BSlotLabel16.BackColor = Color.Black : BSlotLabel16.ForeColor = Color.White Else BSlotLabel16.BackColor = Color.White : BSlotLabel16.ForeColor = Color.Black
        If SelectedRight(val + 17) = True Then BSlotLabel17.BackColor = Color.Black : BSlotLabel17.ForeColor = Color.White Else BSlotLabel17.BackColor = Color.White : BSlotLabel17.ForeColor = Color.Black
        If SelectedRight(val + 18) = True Then BSlotLabel18.BackColor = Color.Black : BSlotLabel18.ForeColor = Color.White Else BSlotLabel18.BackColor = Color.White : BSlotLabel18.ForeColor = Color.Black
        If SelectedRight(val + 19) = True Then BSlotLabel19.BackColor = Color.Black : BSlotLabel19.ForeColor = Color.White Else BSlotLabel19.BackColor = Color.White : BSlotLabel19.ForeColor = Color.Black
        If SelectedRight(val + 20) = True Then BSlotLabel20.BackColor = Color.Black : BSlotLabel20.ForeColor = Color.White Else BSlotLabel20.BackColor = Color.White : BSlotLabel20.ForeColor = Color.Black
        If SelectedRight(val + 21) = True Then BSlotLabel21.BackColor = Color.Black : BSlotLabel21.ForeColor = Color.White Else BSlotLabel21.BackColor = Color.White : BSlotLabel21.ForeColor = Color.Black
        If SelectedRight(val + 22) = True Then BSlotLabel22.BackColor = Color.Black : BSlotLabel22.ForeColor = Color.White Else BSlotLabel22.BackColor = Color.White : BSlotLabel22.ForeColor = Color.Black
        If SelectedRight(val + 23) = True Then BSlotLabel23.BackColor = Color.Black : BSlotLabel23.ForeColor = Color.White Else BSlotLabel23.BackColor = Color.White : BSlotLabel23.ForeColor = Color.Black
        If SelectedRight(val + 24) = True Then BSlotLabel24.BackColor = Color.Black : BSlotLabel24.ForeColor = Color.White Else BSlotLabel24.BackColor = Color.White : BSlotLabel24.ForeColor = Color.Black
        ' The BSlotLabel series covers all 25 rows under one name, unlike the left column.
        If SelectedRight(val + 25) = True Then BSlotLabel25.BackColor = Color.Black : BSlotLabel25.ForeColor = Color.White Else BSlotLabel25.BackColor = Color.White : BSlotLabel25.ForeColor = Color.Black

        ' The left column uses the same mixed label series as the "j" case in lny, HoverLabel for
        ' rows 1 to 19 and JSlotLabel for 20 to 25, so a click and its colour land on the same
        ' label.
        If SelectedLeft(val + 1) = True Then HoverLabel1.BackColor = Color.Black : HoverLabel1.ForeColor = Color.White Else HoverLabel1.BackColor = Color.White : HoverLabel1.ForeColor = Color.Black
        If SelectedLeft(val + 2) = True Then HoverLabel2.BackColor = Color.Black : HoverLabel2.ForeColor = Color.White Else HoverLabel2.BackColor = Color.White : HoverLabel2.ForeColor = Color.Black
        If SelectedLeft(val + 3) = True Then HoverLabel3.BackColor = Color.Black : HoverLabel3.ForeColor = Color.White Else HoverLabel3.BackColor = Color.White : HoverLabel3.ForeColor = Color.Black
        If SelectedLeft(val + 4) = True Then HoverLabel4.BackColor = Color.Black : HoverLabel4.ForeColor = Color.White Else HoverLabel4.BackColor = Color.White : HoverLabel4.ForeColor = Color.Black
        If SelectedLeft(val + 5) = True Then HoverLabel5.BackColor = Color.Black : HoverLabel5.ForeColor = Color.White Else HoverLabel5.BackColor = Color.White : HoverLabel5.ForeColor = Color.Black
        If SelectedLeft(val + 6) = True Then HoverLabel6.BackColor = Color.Black : HoverLabel6.ForeColor = Color.White Else HoverLabel6.BackColor = Color.White : HoverLabel6.ForeColor = Color.Black
        If SelectedLeft(val + 7) = True Then HoverLabel7.BackColor = Color.Black : HoverLabel7.ForeColor = Color.White Else HoverLabel7.BackColor = Color.White : HoverLabel7.ForeColor = Color.Black
        If SelectedLeft(val + 8) = True Then HoverLabel8.BackColor = Color.Black : HoverLabel8.ForeColor = Color.White Else HoverLabel8.BackColor = Color.White : HoverLabel8.ForeColor = Color.Black
        If SelectedLeft(val + 9) = True Then HoverLabel9.BackColor = Color.Black : HoverLabel9.ForeColor = Color.White Else HoverLabel9.BackColor = Color.White : HoverLabel9.ForeColor = Color.Black
        If SelectedLeft(val + 10) = True Then HoverLabel10.BackColor = Color.Black : HoverLabel10.ForeColor = Color.White Else HoverLabel10.BackColor = Color.White : HoverLabel10.ForeColor = Color.Black
        If SelectedLeft(val + 11) = True Then HoverLabel11.BackColor = Color.Black : HoverLabel11.ForeColor = Color.White Else HoverLabel11.BackColor = Color.White : HoverLabel11.ForeColor = Color.Black
        If SelectedLeft(val + 12) = True Then HoverLabel12.BackColor = Color.Black : HoverLabel12.ForeColor = Color.White Else HoverLabel12.BackColor = Color.White : HoverLabel12.ForeColor = Color.Black
        If SelectedLeft(val + 13) = True Then HoverLabel13.BackColor = Color.Black : HoverLabel13.ForeColor = Color.White Else HoverLabel13.BackColor = Color.White : HoverLabel13.ForeColor = Color.Black
        If SelectedLeft(val + 14) = True Then HoverLabel14.BackColor = Color.Black : HoverLabel14.ForeColor = Color.White Else HoverLabel14.BackColor = Color.White : HoverLabel14.ForeColor = Color.Black
        If SelectedLeft(val + 15) = True Then HoverLabel15.BackColor = Color.Black : HoverLabel15.ForeColor = Color.White Else HoverLabel15.BackColor = Color.White : HoverLabel15.ForeColor = Color.Black
        If SelectedLeft(val + 16) = True Then HoverLabel16.BackColor = Color.Black : HoverLabel16.ForeColor = Color.White Else HoverLabel16.BackColor = Color.White : HoverLabel16.ForeColor = Color.Black
        If SelectedLeft(val + 17) = True Then HoverLabel17.BackColor = Color.Black : HoverLabel17.ForeColor = Color.White Else HoverLabel17.BackColor = Color.White : HoverLabel17.ForeColor = Color.Black
        If SelectedLeft(val + 18) = True Then HoverLabel18.BackColor = Color.Black : HoverLabel18.ForeColor = Color.White Else HoverLabel18.BackColor = Color.White : HoverLabel18.ForeColor = Color.Black
        If SelectedLeft(val + 19) = True Then HoverLabel19.BackColor = Color.Black : HoverLabel19.ForeColor = Color.White Else HoverLabel19.BackColor = Color.White : HoverLabel19.ForeColor = Color.Black
        ' Row 20 switches to the JSlotLabel series; moving a label between series means changing
        ' this line and the matching case in lny together.
        If SelectedLeft(val + 20) = True Then JSlotLabel20.BackColor = Color.Black : JSlotLabel20.ForeColor = Color.White Else JSlotLabel20.BackColor = Color.White : JSlotLabel20.ForeColor = Color.Black
        If SelectedLeft(val + 21) = True Then JSlotLabel21.BackColor = Color.Black : JSlotLabel21.ForeColor = Color.White Else JSlotLabel21.BackColor = Color.White : JSlotLabel21.ForeColor = Color.Black
        If SelectedLeft(val + 22) = True Then JSlotLabel22.BackColor = Color.Black : JSlotLabel22.ForeColor = Color.White Else JSlotLabel22.BackColor = Color.White : JSlotLabel22.ForeColor = Color.Black
        If SelectedLeft(val + 23) = True Then JSlotLabel23.BackColor = Color.Black : JSlotLabel23.ForeColor = Color.White Else JSlotLabel23.BackColor = Color.White : JSlotLabel23.ForeColor = Color.Black
        If SelectedLeft(val + 24) = True Then JSlotLabel24.BackColor = Color.Black : JSlotLabel24.ForeColor = Color.White Else JSlotLabel24.BackColor = Color.White : JSlotLabel24.ForeColor = Color.Black
        If SelectedLeft(val + 25) = True Then JSlotLabel25.BackColor = Color.Black : JSlotLabel25.ForeColor = Color.White Else JSlotLabel25.BackColor = Color.White : JSlotLabel25.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Button1 raises the Shift flag while it has focus; the same KeyDown and KeyUp pair exists for
    ''' Button2, Button3, Button5 and Button6.
    ''' </summary>
    Private Sub Button1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        ' 16 is the Shift key code. lenyom is set only while one of these buttons has focus and
        ' receives the key.
        If e.KeyValue = 16 Then lenyom = True
    End Sub

    ''' <summary>
    ''' Only a Shift release clears the flag; other keys leave it as it is. lenyom stays True until
    ''' a Shift KeyUp reaches one of these handlers, and until then every slot click is treated as a
    ''' range click.
    ''' </summary>
    Private Sub Button1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyUp
        If e.KeyValue = 16 Then lenyom = False
    End Sub

    ''' <summary>
    ''' The Button5 counterpart of the Button1 KeyDown handler; it writes the same shared lenyom.
    ''' </summary>
    Private Sub Button5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button5.KeyDown
        If e.KeyValue = 16 Then lenyom = True
    End Sub

    ''' <summary>
    ''' The Button2 counterpart; which button holds focus makes no difference to the flag.
    ''' </summary>
    Private Sub Button2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyDown
        If e.KeyValue = 16 Then lenyom = True
    End Sub

    ''' <summary>
    ''' The Button6 counterpart of the Shift press.
    ''' </summary>
    Private Sub Button6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button6.KeyDown
        If e.KeyValue = 16 Then lenyom = True
    End Sub

    ''' <summary>
    ''' The Button3 counterpart of the Shift press.
    ''' </summary>
    Private Sub Button3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyDown
        If e.KeyValue = 16 Then lenyom = True
    End Sub

    ''' <summary>
    ''' The Button5 counterpart of the Shift release.
    ''' </summary>
    Private Sub Button5_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button5.KeyUp
        If e.KeyValue = 16 Then lenyom = False
    End Sub

    ''' <summary>
    ''' The Button2 counterpart of the Shift release.
    ''' </summary>
    Private Sub Button2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyUp
        If e.KeyValue = 16 Then lenyom = False
    End Sub

    ''' <summary>
    ''' The Button6 counterpart of the Shift release.
    ''' </summary>
    Private Sub Button6_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button6.KeyUp
        If e.KeyValue = 16 Then lenyom = False
    End Sub

    ''' <summary>
    ''' The Button3 counterpart of the Shift release.
    ''' </summary>
    Private Sub Button3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyUp
        If e.KeyValue = 16 Then lenyom = False
    End Sub

    ''' <summary>
    ''' Releasing Shift clears the flag on the form as well as on the buttons.
    ''' </summary>
    Private Sub Form9_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Among these handlers, only the five buttons raise the flag, while the form itself only
        ' lowers it. A Shift press while the form alone has focus therefore does not start a
        ' range.
        If e.KeyValue = 16 Then lenyom = False
    End Sub
End Class
