' Reshapes the calculator's input form to match the two options ticked on the selected tab, and
' remembers those options. CheckChanged reads the selected tab's pair of check boxes and picks one
' of four layouts. Each layout shows one schematic picture, shows and relabels the extra input
' rows through Translate, sets the group box height, places the picture below the box and fits the
' panel around the picture. These three layout steps must run in that order, because each one
' measures the control resized by the step before it. The option states are then stored with
' SaveSetting. Finally, the unit text of row 9 is refreshed for all four values of T, not just for
' the selected tab.
Partial Public Class Zapojeni_Usmernovace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upraví vzhled zadávacího formuláře podle vybrané záložky a zaškrtnutých voleb
    ''' </summary>
    Private Sub CheckChanged()
        ' Each key prefix joins the current Language with a section path. Two of the prefixes
        ' point at other forms' sections (Zapojeni_Nasobic, Prev_CKKeramika), so the captions here
        ' share translation keys with those forms.
        Dim Preffix_Help_SIL As String = Language & "/Zapojeni_Nasobic/"
        Dim Preffix_Help_SKL As String = Language & "/Zapojeni_Usmernovace/"
        Dim Preffix_Help_CK As String = Language & "/Prev_CKKeramika/"

        ' SmazatVysledky runs on every call, before any layout or setting change and whatever tab
        ' is selected. A tab must be selected: if SelectedTab is Nothing, reading its Name throws
        ' a NullReferenceException.
        SmazatVysledky()
        'Upraví vzhled zadávacího formuláře počítačky pro jednocestné usměrnění 
        If Me.TabControl1.SelectedTab.Name = "TabPage1" Then

            ' The four branches cover every combination of the two check boxes, so exactly one
            ' layout runs. Each branch sets Visible on all four pictures, so a picture shown by an
            ' earlier call is always hidden again.
            If Me.CheckBox1.Checked = False And Me.CheckBox2.Checked = False Then
                Me.PictureBox2.Visible = False
                Me.PictureBox3.Visible = False
                Me.PictureBox4.Visible = False
                Me.PictureBox1.Visible = True
                ' With neither option ticked, rows 9 to 11 are hidden, so InputBox8 becomes the
                ' lowest row and closes the group box.
                Me.InputBox9.Visible = False
                Me.InputBox10.Visible = False
                Me.InputBox11.Visible = False
                ' The group box height is the bottom edge of the lowest visible row plus a 10 px
                ' margin. For example, InputBox8.Top = 200 and Height = 25 give GroupBox3.Height =
                ' 235. This height must be set first, because the picture's Y below is read from
                ' the box's new bottom edge.
                Me.GroupBox3.Height = Me.InputBox8.Top + Me.InputBox8.Height + 10
                ' The picture aligns with GroupBox2's left edge and sits 5 px under GroupBox3.
                ' Continuing the example with GroupBox3.Top = 40, the picture's Y is 40 + 235 + 5
                ' = 280.
                Me.PictureBox1.Location = New Point(Me.GroupBox2.Left, Me.GroupBox3.Top + Me.GroupBox3.Height + 5)
                ' Panel2 is sized from the picture alone, 5 px past its right and bottom edges, so
                ' this must follow the Location change. For a picture at X = 10 and Y = 280 sized
                ' 400 × 300, the panel becomes 415 × 585.
                Me.Panel2.Width = Me.PictureBox1.Left + Me.PictureBox1.Width + 5
                Me.Panel2.Height = Me.PictureBox1.Top + Me.PictureBox1.Height + 5
                ' SaveSetting writes the option states as the strings "0" and "1", one key per
                ' check box, under Setting\Zapojeni_Usmernovace. Both keys are rewritten on every
                ' call, even if only one box changed.
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check01", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check02", "0")
            ElseIf Me.CheckBox1.Checked = True And Me.CheckBox2.Checked = False Then
                Me.PictureBox1.Visible = False
                Me.PictureBox3.Visible = False
                Me.PictureBox4.Visible = False
                Me.PictureBox2.Visible = True
                ' InputBox9's caption is reassigned in every branch that shows it, because the
                ' same row holds the capacitor value here but the fuse value when only the second
                ' option is on.
                Me.InputBox9.Popis.Text = Translate(Preffix_Help_CK & "Item03", "Kapacita kondenzátoru")
                Me.InputBox9.Visible = True
                Me.InputBox10.Popis.Text = Translate(Preffix_Help_SIL & "Item06", "Maximální napětí na kondenzátoru")
                Me.InputBox10.Visible = True
                Me.InputBox11.Visible = False
                ' Only rows 9 and 10 are visible in this layout, so InputBox10 closes the group
                ' box instead of InputBox8.
                Me.GroupBox3.Height = Me.InputBox10.Top + Me.InputBox10.Height + 10
                Me.PictureBox2.Location = New Point(Me.GroupBox2.Left, Me.GroupBox3.Top + Me.GroupBox3.Height + 5)
                Me.Panel2.Width = Me.PictureBox2.Left + Me.PictureBox2.Width + 5
                Me.Panel2.Height = Me.PictureBox2.Top + Me.PictureBox2.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check01", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check02", "0")
            ElseIf Me.CheckBox1.Checked = False And Me.CheckBox2.Checked = True Then
                Me.PictureBox1.Visible = False
                Me.PictureBox2.Visible = False
                Me.PictureBox4.Visible = False
                Me.PictureBox3.Visible = True
                ' With only the second option ticked, row 9 takes the fuse caption and rows 10 and
                ' 11 are hidden, so the box closes under InputBox9.
                Me.InputBox9.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox9.Visible = True
                Me.InputBox10.Visible = False
                Me.InputBox11.Visible = False
                Me.GroupBox3.Height = Me.InputBox9.Top + Me.InputBox9.Height + 10
                Me.PictureBox3.Location = New Point(Me.GroupBox2.Left, Me.GroupBox3.Top + Me.GroupBox3.Height + 5)
                Me.Panel2.Width = Me.PictureBox3.Left + Me.PictureBox3.Width + 5
                Me.Panel2.Height = Me.PictureBox3.Top + Me.PictureBox3.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check01", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check02", "1")
            ElseIf Me.CheckBox1.Checked = True And Me.CheckBox2.Checked = True Then
                ' With both options ticked, all three extra rows are shown. Rows 9 and 10 keep the
                ' capacitor captions and row 11 takes the fuse caption, so the fuse row moves from
                ' 9 to 11 compared with the previous layout.
                Me.PictureBox1.Visible = False
                Me.PictureBox2.Visible = False
                Me.PictureBox3.Visible = False
                Me.PictureBox4.Visible = True
                Me.InputBox9.Popis.Text = Translate(Preffix_Help_CK & "Item03", "Kapacita kondenzátoru")
                Me.InputBox9.Visible = True
                Me.InputBox10.Popis.Text = Translate(Preffix_Help_SIL & "Item06", "Maximální napětí na kondenzátoru")
                Me.InputBox10.Visible = True
                Me.InputBox11.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox11.Visible = True
                ' InputBox11 is now the lowest visible row, so it sets the group box bottom and,
                ' through it, the picture position and the panel size.
                Me.GroupBox3.Height = Me.InputBox11.Top + Me.InputBox11.Height + 10
                Me.PictureBox4.Location = New Point(Me.GroupBox2.Left, Me.GroupBox3.Top + Me.GroupBox3.Height + 5)
                Me.Panel2.Width = Me.PictureBox4.Left + Me.PictureBox4.Width + 5
                Me.Panel2.Height = Me.PictureBox4.Top + Me.PictureBox4.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check01", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check02", "1")
            End If
            'Upraví vzhled zadávacího formuláře počítačky pro dvoucestné usměrnění
        ElseIf Me.TabControl1.SelectedTab.Name = "TabPage2" Then

            ' This tab repeats the same four layouts with controls numbered 101 to 111 and the
            ' keys Check101 and Check102. Each tab's block is a separate copy, so a layout change
            ' made in one block does not reach the other three.
            If Me.CheckBox101.Checked = False And Me.CheckBox102.Checked = False Then
                Me.PictureBox102.Visible = False
                Me.PictureBox103.Visible = False
                Me.PictureBox104.Visible = False
                Me.PictureBox101.Visible = True
                Me.InputBox109.Visible = False
                Me.InputBox110.Visible = False
                Me.InputBox111.Visible = False
                ' The spacing constants are the same in every block: 10 px below the last row, 5
                ' px between the group box and the picture, and 5 px of panel margin on the right
                ' and bottom.
                Me.GroupBox103.Height = Me.InputBox108.Top + Me.InputBox108.Height + 10
                Me.PictureBox101.Location = New Point(Me.GroupBox102.Left, Me.GroupBox103.Top + Me.GroupBox103.Height + 5)
                Me.Panel102.Width = Me.PictureBox101.Left + Me.PictureBox101.Width + 5
                Me.Panel102.Height = Me.PictureBox101.Top + Me.PictureBox101.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check101", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check102", "0")
            ElseIf Me.CheckBox101.Checked = True And Me.CheckBox102.Checked = False Then
                Me.PictureBox101.Visible = False
                Me.PictureBox103.Visible = False
                Me.PictureBox104.Visible = False
                Me.PictureBox102.Visible = True
                ' The captions and translation keys match those on the first tab, so both tabs
                ' show the same texts for rows 9 to 11.
                Me.InputBox109.Popis.Text = Translate(Preffix_Help_CK & "Item03", "Kapacita kondenzátoru")
                Me.InputBox109.Visible = True
                Me.InputBox110.Popis.Text = Translate(Preffix_Help_SIL & "Item06", "Maximální napětí na kondenzátoru")
                Me.InputBox110.Visible = True
                Me.InputBox111.Visible = False
                Me.GroupBox103.Height = Me.InputBox110.Top + Me.InputBox110.Height + 10
                Me.PictureBox102.Location = New Point(Me.GroupBox102.Left, Me.GroupBox103.Top + Me.GroupBox103.Height + 5)
                Me.Panel102.Width = Me.PictureBox102.Left + Me.PictureBox102.Width + 5
                Me.Panel102.Height = Me.PictureBox102.Top + Me.PictureBox102.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check101", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check102", "0")
            ElseIf Me.CheckBox101.Checked = False And Me.CheckBox102.Checked = True Then
                Me.PictureBox101.Visible = False
                Me.PictureBox102.Visible = False
                Me.PictureBox104.Visible = False
                Me.PictureBox103.Visible = True
                Me.InputBox109.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox109.Visible = True
                Me.InputBox110.Visible = False
                Me.InputBox111.Visible = False
                Me.GroupBox103.Height = Me.InputBox109.Top + Me.InputBox109.Height + 10
                Me.PictureBox103.Location = New Point(Me.GroupBox102.Left, Me.GroupBox103.Top + Me.GroupBox103.Height + 5)
                Me.Panel102.Width = Me.PictureBox103.Left + Me.PictureBox103.Width + 5
                Me.Panel102.Height = Me.PictureBox103.Top + Me.PictureBox103.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check101", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check102", "1")
            ElseIf Me.CheckBox101.Checked = True And Me.CheckBox102.Checked = True Then
                Me.PictureBox101.Visible = False
                Me.PictureBox102.Visible = False
                Me.PictureBox103.Visible = False
                Me.PictureBox104.Visible = True

                Me.InputBox109.Popis.Text = Translate(Preffix_Help_CK & "Item03", "Kapacita kondenzátoru")
                Me.InputBox109.Visible = True
                Me.InputBox110.Popis.Text = Translate(Preffix_Help_SIL & "Item06", "Maximální napětí na kondenzátoru")
                Me.InputBox110.Visible = True
                Me.InputBox111.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox111.Visible = True
                ' As on the first tab, the last of the three rows decides the group box height,
                ' and the picture and panel follow from it.
                Me.GroupBox103.Height = Me.InputBox111.Top + Me.InputBox111.Height + 10
                Me.PictureBox104.Location = New Point(Me.GroupBox102.Left, Me.GroupBox103.Top + Me.GroupBox103.Height + 5)
                Me.Panel102.Width = Me.PictureBox104.Left + Me.PictureBox104.Width + 5
                Me.Panel102.Height = Me.PictureBox104.Top + Me.PictureBox104.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check101", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check102", "1")
            End If
        ElseIf Me.TabControl1.SelectedTab.Name = "TabPage3" Then

            ' TabPage3 drives controls numbered 201 to 211 and the keys Check201 and Check202,
            ' with the same captions and spacing as the first two tabs.
            If Me.CheckBox201.Checked = False And Me.CheckBox202.Checked = False Then
                Me.PictureBox202.Visible = False
                Me.PictureBox203.Visible = False
                Me.PictureBox204.Visible = False
                Me.PictureBox201.Visible = True
                Me.InputBox209.Visible = False
                Me.InputBox210.Visible = False
                Me.InputBox211.Visible = False
                ' With neither option ticked, InputBox208 is the lowest row, so the box collapses
                ' to just above the plain schematic.
                Me.GroupBox203.Height = Me.InputBox208.Top + Me.InputBox208.Height + 10
                Me.PictureBox201.Location = New Point(Me.GroupBox202.Left, Me.GroupBox203.Top + Me.GroupBox203.Height + 5)
                Me.Panel202.Width = Me.PictureBox201.Left + Me.PictureBox201.Width + 5
                Me.Panel202.Height = Me.PictureBox201.Top + Me.PictureBox201.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check201", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check202", "0")
            ElseIf Me.CheckBox201.Checked = True And Me.CheckBox202.Checked = False Then
                Me.PictureBox201.Visible = False
                Me.PictureBox203.Visible = False
                Me.PictureBox204.Visible = False
                Me.PictureBox202.Visible = True

                Me.InputBox209.Popis.Text = Translate(Preffix_Help_CK & "Item03", "Kapacita kondenzátoru")
                Me.InputBox209.Visible = True

                Me.InputBox210.Popis.Text = Translate(Preffix_Help_SIL & "Item06", "Maximální napětí na kondenzátoru")
                Me.InputBox210.Visible = True

                Me.InputBox211.Visible = False
                Me.GroupBox203.Height = Me.InputBox210.Top + Me.InputBox210.Height + 10
                Me.PictureBox202.Location = New Point(Me.GroupBox202.Left, Me.GroupBox203.Top + Me.GroupBox203.Height + 5)
                Me.Panel202.Width = Me.PictureBox202.Left + Me.PictureBox202.Width + 5
                Me.Panel202.Height = Me.PictureBox202.Top + Me.PictureBox202.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check201", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check202", "0")
            ElseIf Me.CheckBox201.Checked = False And Me.CheckBox202.Checked = True Then
                Me.PictureBox201.Visible = False
                Me.PictureBox202.Visible = False
                Me.PictureBox204.Visible = False
                Me.PictureBox203.Visible = True
                ' Row 9 switches to the fuse caption here, which is why it was relabelled rather
                ' than set once.
                Me.InputBox209.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox209.Visible = True
                Me.InputBox210.Visible = False
                Me.InputBox211.Visible = False
                Me.GroupBox203.Height = Me.InputBox209.Top + Me.InputBox209.Height + 10
                Me.PictureBox203.Location = New Point(Me.GroupBox202.Left, Me.GroupBox203.Top + Me.GroupBox203.Height + 5)
                Me.Panel202.Width = Me.PictureBox203.Left + Me.PictureBox203.Width + 5
                Me.Panel202.Height = Me.PictureBox203.Top + Me.PictureBox203.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check201", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check202", "1")
            ElseIf Me.CheckBox201.Checked = True And Me.CheckBox202.Checked = True Then
                Me.PictureBox201.Visible = False
                Me.PictureBox202.Visible = False
                Me.PictureBox203.Visible = False
                Me.PictureBox204.Visible = True
                Me.InputBox209.Popis.Text = Translate(Preffix_Help_CK & "Item03", "Kapacita kondenzátoru")
                Me.InputBox209.Visible = True
                Me.InputBox210.Popis.Text = Translate(Preffix_Help_SIL & "Item06", "Maximální napětí na kondenzátoru")
                Me.InputBox210.Visible = True
                Me.InputBox211.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox211.Visible = True
                ' GroupBox203 must grow before PictureBox204 is positioned, or the picture would
                ' overlap row 11.
                Me.GroupBox203.Height = Me.InputBox211.Top + Me.InputBox211.Height + 10
                Me.PictureBox204.Location = New Point(Me.GroupBox202.Left, Me.GroupBox203.Top + Me.GroupBox203.Height + 5)
                Me.Panel202.Width = Me.PictureBox204.Left + Me.PictureBox204.Width + 5
                Me.Panel202.Height = Me.PictureBox204.Top + Me.PictureBox204.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check201", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check202", "1")
            End If
        Else
            'Upraví vzhled zadávacího formuláře počítačky pro mustkovsky zdroj
            If Me.CheckBox301.Checked = False And Me.CheckBox302.Checked = False Then
                ' Any tab whose name is not TabPage1, TabPage2 or TabPage3 falls into this block,
                ' which drives controls 301 to 311 and the keys Check301 and Check302.
                Me.PictureBox302.Visible = False
                Me.PictureBox303.Visible = False
                Me.PictureBox304.Visible = False
                Me.PictureBox301.Visible = True
                Me.InputBox309.Visible = False
                Me.InputBox310.Visible = False
                Me.InputBox311.Visible = False
                ' Closing the box under InputBox308 matches the other tabs' neither-option layout.
                Me.GroupBox303.Height = Me.InputBox308.Top + Me.InputBox308.Height + 10
                Me.PictureBox301.Location = New Point(Me.GroupBox302.Left, Me.GroupBox303.Top + Me.GroupBox303.Height + 5)
                Me.Panel302.Width = Me.PictureBox301.Left + Me.PictureBox301.Width + 5
                Me.Panel302.Height = Me.PictureBox301.Top + Me.PictureBox301.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check301", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check302", "0")
            ElseIf Me.CheckBox301.Checked = True And Me.CheckBox302.Checked = False Then
                Me.PictureBox301.Visible = False
                Me.PictureBox303.Visible = False
                Me.PictureBox304.Visible = False
                Me.PictureBox302.Visible = True
                ' This tab's capacitor captions differ: rows 9 and 10 use Zapojeni_Nasobic Item05
                ' and Item07 (plural texts) instead of the Prev_CKKeramika Item03 and
                ' Zapojeni_Nasobic Item06 pair used on the other three tabs.
                Me.InputBox309.Popis.Text = Translate(Preffix_Help_SIL & "Item05", "Kapacita kondenzátorů")
                Me.InputBox309.Visible = True
                Me.InputBox310.Popis.Text = Translate(Preffix_Help_SIL & "Item07", "Maximální napětí na kondenzátorech")
                Me.InputBox310.Visible = True
                Me.InputBox311.Visible = False
                Me.GroupBox303.Height = Me.InputBox310.Top + Me.InputBox310.Height + 10
                Me.PictureBox302.Location = New Point(Me.GroupBox302.Left, Me.GroupBox303.Top + Me.GroupBox303.Height + 5)
                Me.Panel302.Width = Me.PictureBox302.Left + Me.PictureBox302.Width + 5
                Me.Panel302.Height = Me.PictureBox302.Top + Me.PictureBox302.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check301", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check302", "0")
            ElseIf Me.CheckBox301.Checked = False And Me.CheckBox302.Checked = True Then
                Me.PictureBox301.Visible = False
                Me.PictureBox302.Visible = False
                Me.PictureBox304.Visible = False
                Me.PictureBox303.Visible = True
                ' The fuse caption uses the same Zapojeni_Usmernovace Item10 key on every tab.
                Me.InputBox309.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox309.Visible = True
                Me.InputBox310.Visible = False
                Me.InputBox311.Visible = False
                Me.GroupBox303.Height = Me.InputBox309.Top + Me.InputBox309.Height + 10
                Me.PictureBox303.Location = New Point(Me.GroupBox302.Left, Me.GroupBox303.Top + Me.GroupBox303.Height + 5)
                Me.Panel302.Width = Me.PictureBox303.Left + Me.PictureBox303.Width + 5
                Me.Panel302.Height = Me.PictureBox303.Top + Me.PictureBox303.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check301", "0")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check302", "1")
            ElseIf Me.CheckBox301.Checked = True And Me.CheckBox302.Checked = True Then
                Me.PictureBox301.Visible = False
                Me.PictureBox302.Visible = False
                Me.PictureBox303.Visible = False
                Me.PictureBox304.Visible = True
                Me.InputBox309.Popis.Text = Translate(Preffix_Help_SIL & "Item05", "Kapacita kondenzátorů")
                Me.InputBox309.Visible = True
                Me.InputBox310.Popis.Text = Translate(Preffix_Help_SIL & "Item07", "Maximální napětí na kondenzátorech")
                Me.InputBox310.Visible = True
                Me.InputBox311.Popis.Text = Translate(Preffix_Help_SKL & "Item10", "Minimální hodnota pojistky")
                Me.InputBox311.Visible = True
                ' The panel is again sized only from PictureBox304, so its width follows the
                ' picture's width and not the group boxes' width.
                Me.GroupBox303.Height = Me.InputBox311.Top + Me.InputBox311.Height + 10
                Me.PictureBox304.Location = New Point(Me.GroupBox302.Left, Me.GroupBox303.Top + Me.GroupBox303.Height + 5)
                Me.Panel302.Width = Me.PictureBox304.Left + Me.PictureBox304.Width + 5
                Me.Panel302.Height = Me.PictureBox304.Top + Me.PictureBox304.Height + 5
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check301", "1")
                SaveSetting("Setting\Zapojeni_Usmernovace", "Check302", "1")
            End If
        End If
        ' Row 9 holds the filter capacitor with the filter on, otherwise the fuse.
        For T As Integer = 0 To 3 : Pole(T, 9).Jednotka.Text = IIf(CType(Prvek("CheckBox", T, 1), CheckBox).Checked, "μF", "A") : Next
    End Sub

End Class
