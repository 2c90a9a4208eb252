' Manages the row controls of three scrolling lists on Form1: an element list scrolled by VS1, a
' second list scrolled by FirstScrollBar, and a third scrolled by ScrollBarThree. Every row
' handler turns its fixed row number into an absolute array index by adding its list's scroll
' value, either itself or inside the method it calls. Checkbox handlers store the new state in
' elemekch, fich or pich through chcang, chcang1 and chcang2. Those methods, like DeleteItem, then
' recompute which action buttons are enabled from the checked state, CheckBox2, TextBox2 to
' TextBox4 and network availability. Link handlers delete or edit entries and then redraw their
' list through ShowElementOptions, irog1 or irog2, and the mouse wheel scrolls whichever panel the
' pointer last entered.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the element shown in visible row position of the VS1 list, after the user confirms.
    ''' It closes the gap by shifting later entries up, then redraws the list and recomputes the
    ''' enabled state of Button13, Button7, Button4, Button3 and Button12.
    ''' </summary>
    Private Sub DeleteItem(ByVal position)
        Dim index As Double
        ' If the answer is No, nothing is removed, but the redraw and the button recomputation
        ' below still run.
        If MsgBox("Biztos benne, törli ezt az elemet?", vbYesNo) = MsgBoxResult.Yes Then
            ' Converts the visible row into an absolute array index. With VS1.Value = 3 and
            ' position = 2, entry 5 is removed.
            index = position + VS1.Value
            ' The removed text is copied to TextBox1 before the shift overwrites it.
            TextBox1.Text = elemek(index)
            ' The list ends at the first empty string, so every entry from index onward moves down
            ' one slot until the terminator has been copied. With A at 5, B at 6 and "" at 7,
            ' deleting 5 gives B at 5, "" at 6 and "" at 7. If the chosen slot is already empty,
            ' the loop does not run and nothing moves.
            Do Until elemek(index) = ""
                elemek(index) = elemek(index + 1)
                ' The check flags shift in the same step, so each flag stays paired with its
                ' element.
                elemekch(index) = elemekch(index + 1)
                index = index + 1
            Loop
            ' After a delete the view moves up one row. It stops at 0 and never goes negative.
            If VS1.Value > 0 Then
                VS1.Value = VS1.Value - 1
            End If
        End If
        ' Redraws after VS1 may have changed, so the rows match the new offset.
        ShowElementOptions()
        ' Button13 is enabled when some element is checked or when CheckBox2 is off. Only a ticked
        ' CheckBox2 with no element checked disables it.
        If AnyElementChecked() = True Or Not CheckBox2.Checked Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        ' Button7 is only considered here when TextBox2, TextBox3 and TextBox4 all have text and a
        ' network is available. Otherwise it keeps its previous state until the next line turns it
        ' off.
        If Not TextBox2.Text = "" And Not TextBox3.Text = "" And Not TextBox4.Text = "" And My.Computer.Network.IsAvailable Then
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button7.Enabled = True
            Else
                Button7.Enabled = False
            End If
        End If
        ' If any of the three boxes is empty or there is no network, Button7 is forced off.
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then
            Button7.Enabled = False
        End If


        ' Buttons 4, 3, 12 and 7 need an item checked by AnyFileItemChecked or AnyPathItemChecked,
        ' plus the same element/CheckBox2 condition as Button13. This block can turn Button7 on
        ' without looking at the text boxes or the network, so those checks are repeated after it.
        If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button4.Enabled = True
                Button3.Enabled = True
                Button7.Enabled = True
                Button12.Enabled = True
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If
        Else
            Button4.Enabled = False
            Button3.Enabled = False
            Button12.Enabled = False
            Button7.Enabled = False
        End If
        ' This repeats the text and network test because the block above may have enabled Button7.
        ' Removing it would leave Button7 enabled with empty fields.
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then
            Button7.Enabled = False
        End If
        ' Only the Else branch acts here: it turns Button7 off when CheckBox2 is ticked and no
        ' element is checked. Button7 therefore ends enabled only when all the earlier conditions
        ' hold together.
        If AnyElementChecked() = True Or Not CheckBox2.Checked Then
        Else
            Button7.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each D link deletes the element in its own visible row. DeleteItem adds the VS1 offset, so
    ''' the handler passes only the row number.
    ''' </summary>
    Private Sub D2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D2.LinkClicked
        DeleteItem(2)
    End Sub

    Private Sub D3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D3.LinkClicked
        DeleteItem(3)
    End Sub

    Private Sub D4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D4.LinkClicked
        DeleteItem(4)
    End Sub

    Private Sub D5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D5.LinkClicked
        DeleteItem(5)
    End Sub

    Private Sub D6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D6.LinkClicked
        DeleteItem(6)
    End Sub

    Private Sub D7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D7.LinkClicked
        DeleteItem(7)
    End Sub

    Private Sub D8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D8.LinkClicked
        DeleteItem(8)
    End Sub

    Private Sub D9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D9.LinkClicked
        DeleteItem(9)
    End Sub

    Private Sub D10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D10.LinkClicked
        DeleteItem(10)
    End Sub

    Private Sub D11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D11.LinkClicked
        DeleteItem(11)
    End Sub

    Private Sub D12_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D12.LinkClicked
        DeleteItem(12)
    End Sub

    Private Sub D13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D13.LinkClicked
        DeleteItem(13)
    End Sub

    Private Sub D14_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles D14.LinkClicked
        DeleteItem(14)
    End Sub

    ''' <summary>
    ''' Each C checkbox reports its row number and new state. chcang adds the VS1 offset.
    ''' </summary>
    Private Sub C1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1.CheckedChanged
        chcang(1, C1.Checked)

    End Sub
    ''' <summary>
    ''' Records a check change for a row of the VS1 list, then recomputes the button states by the
    ''' same rules as DeleteItem.
    ''' </summary>
    Private Sub chcang(ByVal row, ByVal value)
        ' While csekolhate is False, the change is ignored entirely. Checkboxes set while it is
        ' off leave elemekch and the buttons untouched.
        If csekolhate Then
            ' The absolute index is the scroll offset plus the row. With VS1.Value = 4 and row =
            ' 3, elemekch(7) receives the value.
            elemekch(VS1.Value + row) = value
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            If Not TextBox2.Text = "" And Not TextBox3.Text = "" And Not TextBox4.Text = "" And My.Computer.Network.IsAvailable Then
                If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                    Button7.Enabled = True
                Else
                    Button7.Enabled = False
                End If
            End If
            ' Button7 is turned off when any of TextBox2 to TextBox4 is empty or the network is
            ' unavailable, whatever was decided just above.
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then Button7.Enabled = False


            ' As in DeleteItem, this block may re-enable Button7, which is why the text, network
            ' and element tests are repeated after it.
            If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
                If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                    Button4.Enabled = True
                    Button3.Enabled = True
                    Button7.Enabled = True
                    Button12.Enabled = True
                Else
                    Button4.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                    Button7.Enabled = False
                End If
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If

            ' This check must stay after the block above, otherwise Button7 could remain enabled
            ' with missing fields or no network.
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then Button7.Enabled = False
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
            Else
                Button7.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records a check change for a row of the FirstScrollBar list in fich, then applies the same
    ''' button rules as chcang. Button13 still depends only on the element checks and CheckBox2, not
    ''' on fich.
    ''' </summary>
    Private Sub chcang1(ByVal row, ByVal value)
        If csekolhate Then
            ' With FirstScrollBar.Value = 2 and row = 5, fich(7) is set. The row is offset by this
            ' list's own scroll bar, not by VS1.
            fich(FirstScrollBar.Value + row) = value
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            If Not TextBox2.Text = "" And Not TextBox3.Text = "" And Not TextBox4.Text = "" And My.Computer.Network.IsAvailable Then
                If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                    Button7.Enabled = True
                Else
                    Button7.Enabled = False
                End If
            End If
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then Button7.Enabled = False


            If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
                If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                    Button4.Enabled = True
                    Button3.Enabled = True
                    Button7.Enabled = True
                    Button12.Enabled = True
                Else
                    Button4.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                    Button7.Enabled = False
                End If
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If
            ' Repeated here so the file/path block cannot leave Button7 enabled against the text,
            ' network or element conditions.
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then Button7.Enabled = False
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
            Else
                Button7.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records a check change for a row of the ScrollBarThree list in pich, with the same
    ''' csekolhate gate and button rules as chcang.
    ''' </summary>
    Private Sub chcang2(ByVal row, ByVal value)
        If csekolhate Then
            ' The offset comes from ScrollBarThree, so row 1 at scroll value 6 writes pich(7).
            pich(ScrollBarThree.Value + row) = value
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            If Not TextBox2.Text = "" And Not TextBox3.Text = "" And Not TextBox4.Text = "" And My.Computer.Network.IsAvailable Then
                If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                    Button7.Enabled = True
                Else
                    Button7.Enabled = False
                End If
            End If
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then Button7.Enabled = False


            If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
                If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                    Button4.Enabled = True
                    Button3.Enabled = True
                    Button7.Enabled = True
                    Button12.Enabled = True
                Else
                    Button4.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                    Button7.Enabled = False
                End If
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If
            ' Repeated after the file/path block for the same reason as in chcang.
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then Button7.Enabled = False
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
            Else
                Button7.Enabled = False
            End If
        End If
    End Sub

    Private Sub C2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.CheckedChanged
        chcang(2, C2.Checked)
    End Sub

    Private Sub C3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C3.CheckedChanged
        chcang(3, C3.Checked)
    End Sub

    Private Sub C4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C4.CheckedChanged
        chcang(4, C4.Checked)
    End Sub

    Private Sub C5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C5.CheckedChanged
        chcang(5, C5.Checked)
    End Sub

    Private Sub C6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C6.CheckedChanged
        chcang(6, C6.Checked)
    End Sub

    Private Sub C7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C7.CheckedChanged
        chcang(7, C7.Checked)
    End Sub

    Private Sub C8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C8.CheckedChanged
        chcang(8, C8.Checked)
    End Sub

    Private Sub C9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C9.CheckedChanged
        chcang(9, C9.Checked)
    End Sub

    Private Sub C10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C10.CheckedChanged
        chcang(10, C10.Checked)
    End Sub

    Private Sub C11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C11.CheckedChanged
        chcang(11, C11.Checked)
    End Sub

    Private Sub C12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C12.CheckedChanged
        chcang(12, C12.Checked)
    End Sub

    Private Sub C13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C13.CheckedChanged
        chcang(13, C13.Checked)
    End Sub

    Private Sub C14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C14.CheckedChanged
        chcang(14, C14.Checked)
    End Sub

    ''' <summary>
    ''' Scroll fires when the user moves the bar, and the visible rows are redrawn from the new
    ''' offset.
    ''' </summary>
    Private Sub VS1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VS1.Scroll
        ShowElementOptions()
    End Sub

    ''' <summary>
    ''' The FirstScrollBar list is redrawn by irog1 whenever its bar is moved.
    ''' </summary>
    Private Sub VS2_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles FirstScrollBar.Scroll
        irog1()
    End Sub

    ''' <summary>
    ''' The F checkboxes feed chcang1, which adds the FirstScrollBar offset to the row number.
    ''' </summary>
    Private Sub F1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOne.CheckedChanged
        chcang1(1, CheckBoxOne.Checked)
    End Sub

    Private Sub F2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F2.CheckedChanged
        chcang1(2, F2.Checked)
    End Sub

    Private Sub F3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F3.CheckedChanged
        chcang1(3, F3.Checked)
    End Sub

    Private Sub F4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F4.CheckedChanged
        chcang1(4, F4.Checked)
    End Sub

    Private Sub F5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F5.CheckedChanged
        chcang1(5, F5.Checked)
    End Sub

    Private Sub F6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F6.CheckedChanged
        chcang1(6, F6.Checked)
    End Sub

    Private Sub F7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F7.CheckedChanged
        chcang1(7, F7.Checked)
    End Sub

    Private Sub F8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F8.CheckedChanged
        chcang1(8, F8.Checked)
    End Sub

    Private Sub F9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F9.CheckedChanged
        chcang1(9, F9.Checked)
    End Sub

    Private Sub F10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F10.CheckedChanged
        chcang1(10, F10.Checked)
    End Sub

    Private Sub F11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEleven.CheckedChanged
        chcang1(11, CheckBoxEleven.Checked)
    End Sub

    ''' <summary>
    ''' The Sz links open the editor for the entry in their row, with the FirstScrollBar offset
    ''' already added here.
    ''' </summary>
    Private Sub Sz1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkOne.LinkClicked
        ShowSyncEntry(1 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkTwo.LinkClicked
        ShowSyncEntry(2 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkThree.LinkClicked
        ShowSyncEntry(3 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkFour.LinkClicked
        ShowSyncEntry(4 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkFive.LinkClicked
        ShowSyncEntry(5 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkSix.LinkClicked
        ShowSyncEntry(6 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkSeven.LinkClicked
        ShowSyncEntry(7 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkEight.LinkClicked
        ShowSyncEntry(8 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkNine.LinkClicked
        ShowSyncEntry(9 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkTen.LinkClicked
        ShowSyncEntry(10 + FirstScrollBar.Value)
    End Sub

    Private Sub Sz11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkEleven.LinkClicked
        ShowSyncEntry(11 + FirstScrollBar.Value)
    End Sub

    ''' <summary>
    ''' The FT links delete the entry in their row of the FirstScrollBar list, passing the absolute
    ''' index.
    ''' </summary>
    Private Sub FT1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkOne.LinkClicked
        DeleteSyncItem(1 + FirstScrollBar.Value)
    End Sub

    Private Sub FT2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkTwo.LinkClicked
        DeleteSyncItem(2 + FirstScrollBar.Value)
    End Sub

    Private Sub FT3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkThree.LinkClicked
        DeleteSyncItem(3 + FirstScrollBar.Value)
    End Sub

    Private Sub FT4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkFour.LinkClicked
        DeleteSyncItem(4 + FirstScrollBar.Value)
    End Sub

    Private Sub FT5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkFive.LinkClicked
        DeleteSyncItem(5 + FirstScrollBar.Value)
    End Sub

    Private Sub FT6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkSix.LinkClicked
        DeleteSyncItem(6 + FirstScrollBar.Value)
    End Sub

    Private Sub FT7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkSeven.LinkClicked
        DeleteSyncItem(7 + FirstScrollBar.Value)
    End Sub

    Private Sub FT8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkEight.LinkClicked
        DeleteSyncItem(8 + FirstScrollBar.Value)
    End Sub

    Private Sub FT9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkNine.LinkClicked
        DeleteSyncItem(9 + FirstScrollBar.Value)
    End Sub

    Private Sub FT10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkTen.LinkClicked
        DeleteSyncItem(10 + FirstScrollBar.Value)
    End Sub

    Private Sub FT11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkEleven.LinkClicked
        DeleteSyncItem(11 + FirstScrollBar.Value)
    End Sub

    ''' <summary>
    ''' Opens Panel6 with an empty TextBox5 and clears AddToList beforehand.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AddToList = False
        TextBox5.Text = ""
        Panel6.Visible = True
        ' Focus is set after the panel is made visible, because a hidden control cannot take the
        ' input focus.
        TextBox5.Focus()
    End Sub

    ''' <summary>
    ''' The P checkboxes feed chcang2, which adds the ScrollBarThree offset.
    ''' </summary>
    Private Sub P1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox1.CheckedChanged
        chcang2(1, OptionCheckBox1.Checked)

    End Sub

    ''' <summary>
    ''' The ScrollBarThree list is redrawn by irog2 whenever its bar is moved.
    ''' </summary>
    Private Sub Vs3_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ScrollBarThree.Scroll
        irog2()
    End Sub

    ''' <summary>
    ''' The FD links delete the entry in their row of the ScrollBarThree list, passing the absolute
    ''' index.
    ''' </summary>
    Private Sub FD1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkOne.LinkClicked
        DeleteProgramItem(1 + ScrollBarThree.Value)
    End Sub

    Private Sub FD2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkTwo.LinkClicked
        DeleteProgramItem(2 + ScrollBarThree.Value)
    End Sub

    Private Sub FD3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkThree.LinkClicked
        DeleteProgramItem(3 + ScrollBarThree.Value)
    End Sub

    Private Sub FD4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkFour.LinkClicked
        DeleteProgramItem(4 + ScrollBarThree.Value)
    End Sub

    Private Sub FD5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkFive.LinkClicked
        DeleteProgramItem(5 + ScrollBarThree.Value)
    End Sub

    Private Sub FD6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkSix.LinkClicked
        DeleteProgramItem(6 + ScrollBarThree.Value)
    End Sub

    Private Sub FD7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkSeven.LinkClicked
        DeleteProgramItem(7 + ScrollBarThree.Value)
    End Sub

    Private Sub FD8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkEight.LinkClicked
        DeleteProgramItem(8 + ScrollBarThree.Value)
    End Sub

    Private Sub FD9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkNine.LinkClicked
        DeleteProgramItem(9 + ScrollBarThree.Value)
    End Sub

    Private Sub FD10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkTen.LinkClicked
        DeleteProgramItem(10 + ScrollBarThree.Value)
    End Sub

    Private Sub FD11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FileLinkLabel11.LinkClicked
        DeleteProgramItem(11 + ScrollBarThree.Value)
    End Sub

    ''' <summary>
    ''' The E links open the editor for the entry in their row of the ScrollBarThree list.
    ''' </summary>
    Private Sub E1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        szer1(1 + ScrollBarThree.Value)
    End Sub

    Private Sub E2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        szer1(2 + ScrollBarThree.Value)
    End Sub

    Private Sub E3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        szer1(3 + ScrollBarThree.Value)
    End Sub

    Private Sub E4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        szer1(4 + ScrollBarThree.Value)
    End Sub

    Private Sub E5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        szer1(5 + ScrollBarThree.Value)
    End Sub

    Private Sub E6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkSix.LinkClicked
        szer1(6 + ScrollBarThree.Value)
    End Sub

    Private Sub E7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkSeven.LinkClicked
        szer1(7 + ScrollBarThree.Value)
    End Sub

    Private Sub E8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkEight.LinkClicked
        szer1(8 + ScrollBarThree.Value)
    End Sub

    Private Sub E9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkNine.LinkClicked
        szer1(9 + ScrollBarThree.Value)
    End Sub

    Private Sub E10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkTen.LinkClicked
        szer1(10 + ScrollBarThree.Value)
    End Sub

    Private Sub E11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkEleven.LinkClicked
        szer1(11 + ScrollBarThree.Value)
    End Sub

    Private Sub P2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox2.CheckedChanged
        chcang2(2, OptionCheckBox2.Checked)
    End Sub

    Private Sub P3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox3.CheckedChanged
        chcang2(3, OptionCheckBox3.Checked)
    End Sub

    Private Sub P4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox4.CheckedChanged
        chcang2(4, OptionCheckBox4.Checked)
    End Sub

    Private Sub P5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox5.CheckedChanged
        chcang2(5, OptionCheckBox5.Checked)
    End Sub

    Private Sub P6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox6.CheckedChanged
        chcang2(6, OptionCheckBox6.Checked)
    End Sub

    Private Sub P7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox7.CheckedChanged
        chcang2(7, OptionCheckBox7.Checked)
    End Sub

    Private Sub P8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox8.CheckedChanged
        chcang2(8, OptionCheckBox8.Checked)
    End Sub

    Private Sub P9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox9.CheckedChanged
        chcang2(9, OptionCheckBox9.Checked)
    End Sub

    ''' <summary>
    ''' Edits the paths of task i in szerkeszt and redraws the task list.
    ''' </summary>
    Private Sub ShowSyncEntry(ByVal i As Integer)
        ' The dialog caption shows the entry's name from FileItems, and the dialog starts from the
        ' current szink list.
        szerkeszt.Text = FileItems(i)
        szerkeszt.lista = szink(i)
        ' szerkeszt is shown modally. Its list is copied back only on OK, so Cancel or closing
        ' leaves szink(i) unchanged.
        If szerkeszt.ShowDialog() = DialogResult.OK Then szink(i) = szerkeszt.lista
        ' The list is redrawn and the buttons are refreshed after either outcome, so the display
        ' matches szink even when nothing changed.
        irog1()
        UpdateButtonStates()
    End Sub

    ''' <summary>
    ''' Edits the paths of program entry i in szerkeszt and redraws the program list.
    ''' </summary>
    Private Sub szer1(ByVal i As Integer)
        ' Works like ShowSyncEntry but reads the caption from PathItems and the list from
        ' szinkprogram.
        szerkeszt.Text = PathItems(i)
        szerkeszt.lista = szinkprogram(i)
        ' szinkprogram(i) is replaced only when the dialog returns OK.
        If szerkeszt.ShowDialog() = DialogResult.OK Then szinkprogram(i) = szerkeszt.lista
        irog2()
        UpdateButtonStates()
    End Sub

    ''' <summary>
    ''' The list the mouse last entered (Panel1 filters, Panel2 tasks, Panel3 programs) is the one
    ''' the mouse wheel scrolls.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter, Panel2.MouseEnter, Panel3.MouseEnter
        ' The entered panel is stored as the wheel target. Form1_MouseWheel compares it by
        ' reference with Panel2 and Panel3.
        gorgetettLista = sender
        ' The form takes the focus so its MouseWheel event is raised, since wheel messages go to
        ' the focused control.
        Me.Focus()
    End Sub

    Private Sub Form1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' VS1 is the default, so Panel1 and a still unset gorgetettLista both scroll the element
        ' list.
        Dim sav As VScrollBar = VS1
        If gorgetettLista Is Panel2 Then sav = FirstScrollBar
        If gorgetettLista Is Panel3 Then sav = ScrollBarThree
        ' A disabled bar is left alone, so the wheel does nothing on a list that cannot scroll.
        If Not sav.Enabled Then Exit Sub
        ' Each wheel event moves one row, whatever its size: Math.Sign turns a Delta of 120 into
        ' -1 (up) and -240 into +1 (down). A scroll bar's highest reachable Value is Maximum -
        ' LargeChange + 1, so with Maximum 20 and LargeChange 14 the value stays within 0..7. This
        ' lower limit of 0 assumes Minimum is 0.
        sav.Value = Math.Max(0, Math.Min(sav.Maximum - sav.LargeChange + 1, sav.Value - Math.Sign(e.Delta)))
        ' Setting Value in code does not raise the Scroll event, so the matching redraw is called
        ' here explicitly.
        If sav Is VS1 Then ShowElementOptions()
        If sav Is FirstScrollBar Then irog1()
        If sav Is ScrollBarThree Then irog2()
    End Sub

End Class
