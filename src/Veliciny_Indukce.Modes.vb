' Reconfigures the form's shared input and result boxes whenever the selected tab or the checked
' radio button changes, so one set of controls serves two calculation modes per tab. It first
' calls Smazat. It then branches on the selected tab's name and on which of that tab's two radio
' buttons is checked, and rewrites the labels, units, visibility and pick-lists of that tab's
' InputBox controls. On the first two tabs it also resizes the parameter and result group boxes,
' places the picture box beside the parameter group and sets the enclosing panel's height. The
' chosen mode is stored with SaveSetting under a separate key for each tab. Because both modes
' reuse the same controls, each branch has to set again every property the other branch changes.
Partial Public Class Veliciny_Indukce
    Inherits System.Windows.Forms.Form

    Private Sub RadioChanged()
        'Překlady
        Dim Text As String = Language & "/Veliciny_Indukce/"

        ' Smazat runs before any relabelling on every path, including the case where no radio
        ' button is checked.
        Smazat()

        ' Tabs are told apart by page name, so any tab not named TabPage1 or TabPage2 falls
        ' through to the final Else branch.
        If TabControl1.SelectedTab.Name = "TabPage1" Then

            ' If neither radio button of the tab is checked, no branch runs, no layout changes and
            ' no setting is saved.
            If RadioButton1.Checked = True Then

                ' In this mode the first input takes the unchecked button's caption, and the
                ' checked button's caption goes on the result box (InputBox5) with pH as its unit.
                With Me.InputBox1
                    .Popis.Text = RadioButton2.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = False
                End With

                With Me.InputBox2
                    .Popis.Text = Translate(Text & "Item11", "Průměr cívky") & " [ d ]"
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                With Me.InputBox3
                    .Popis.Text = Translate(Text & "Item12", "Délka cívky") & " [ l ]"
                    ' The other mode turns this box into a pick-list, so the text box must be
                    ' shown again and the list hidden here.
                    .TextBox.Visible = True
                    .PopisVyber.Visible = False
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                ' Mode 2 shows InputBox4 and InputBox6, so this mode must hide them for the groups
                ' to shrink to three inputs and one result.
                InputBox4.Visible = False

                InputBox5.Popis.Text = RadioButton1.Text
                InputBox5.Jednotka.Text = "pH"

                InputBox6.Visible = False

                ' The group ends 10 pixels below its last visible input. For example, InputBox3 at
                ' Top 80 with Height 30 gives a height of 120.
                GroupBox2.Height = InputBox3.Top + InputBox3.Height + 10

                ' The result group is stacked 5 pixels under the parameter group. Continuing the
                ' example with GroupBox2.Top at 10, it starts at 135 and ends 10 pixels below
                ' InputBox5.
                GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
                GroupBox3.Height = InputBox5.Top + InputBox5.Height + 10

                ' A picture taller than the parameter group starts 5 pixels below that group's
                ' top, so it reaches down beside the result group. The result group is therefore
                ' held to the parameter group's width and not anchored right, which keeps it from
                ' stretching under the picture.
                If Me.PictureBox1.Height > GroupBox2.Height Then
                    PictureBox1.Location = New Point((Me.GroupBox2.Left + Me.GroupBox2.Width) + 10, GroupBox2.Top + 5)
                    GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                    GroupBox3.Width = GroupBox2.Width
                Else
                    ' Otherwise the picture is centred vertically. With a group height of 120 and
                    ' a picture height of 90, the offset is 5 + 15. The / gives a Double that is
                    ' rounded when it becomes the Integer coordinate. The result group can then
                    ' take GroupBox1's full width and stretch with the form.
                    PictureBox1.Location = New Point((Me.GroupBox2.Left + Me.GroupBox2.Width) + 10, Me.GroupBox2.Top + 5 + ((Me.GroupBox2.Height - Me.PictureBox1.Height) / 2))
                    GroupBox3.Width = GroupBox1.Width
                    GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                End If

                ' The panel ends 5 pixels below the result group, so its height follows whichever
                ' inputs the mode left visible.
                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

                ' Stores "1" under section Action. The other mode on this tab writes "2" under the
                ' same section.
                SaveSetting("Setting\Veliciny_Indukce", "Action", "1")

            ElseIf RadioButton2.Checked = True Then

                With Me.InputBox1
                    .Popis.Text = RadioButton1.Text
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    ' The list is cleared before it is filled, so repeated calls don't duplicate
                    ' μH and mH. Index 0 preselects μH.
                    .JednotkaCombo.Items.Clear()
                    .JednotkaCombo.Items.Add("μH")
                    .JednotkaCombo.Items.Add("mH")
                    .JednotkaCombo.SelectedIndex = 0
                End With

                With Me.InputBox2
                    .Popis.Text = Translate(Text & "Item13", "Průměr vodiče")
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                With Me.InputBox3
                    .Popis.Text = Translate(Text & "Item14", "Typ izolace")
                    ' In this mode the third input is a choice from a list, not typed text, so the
                    ' text box is hidden and the pick-list shown.
                    .TextBox.Visible = False
                    .PopisVyber.Visible = True

                    ' The list is rebuilt on each call with five translated insulation entries,
                    ' and the first one is preselected.
                    .PopisVyber.Items.Clear()
                    .PopisVyber.Items.Add(Translate(Text & "Combo10301", "lak"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10302", "lak+hedvábí"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10303", "2x hedvábí"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10304", "bavlna"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10305", "2x bavlna"))

                    .PopisVyber.SelectedIndex = 0

                    .Jednotka.Visible = False
                End With

                ' InputBox4 was hidden in mode 1, so it has to be made visible again here as well
                ' as relabelled.
                With Me.InputBox4
                    .Visible = True
                    .Popis.Text = Translate(Text & "Item11", "Průměr cívky") & " [ d ]"
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                InputBox5.Popis.Text = RadioButton2.Text
                ' The result has no fixed unit in this mode, so the pH set by mode 1 is cleared.
                InputBox5.Jednotka.Text = String.Empty

                InputBox6.Visible = True
                InputBox6.Popis.Text = Translate(Text & "Item12", "Délka cívky") & " [ l ]"
                InputBox6.Jednotka.Text = "mm"

                ' Four inputs are visible now, so the parameter group extends to InputBox4 and the
                ' result group to InputBox6.
                GroupBox2.Height = InputBox4.Top + InputBox4.Height + 10

                GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
                GroupBox3.Height = InputBox6.Top + InputBox6.Height + 10

                If Me.PictureBox1.Height > GroupBox2.Height Then
                    PictureBox1.Location = New Point((Me.GroupBox2.Left + Me.GroupBox2.Width) + 10, GroupBox2.Top + 5)
                    GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                    GroupBox3.Width = GroupBox2.Width
                Else
                    PictureBox1.Location = New Point((Me.GroupBox2.Left + Me.GroupBox2.Width) + 10, Me.GroupBox2.Top + 5 + ((Me.GroupBox2.Height - Me.PictureBox1.Height) / 2))
                    GroupBox3.Width = GroupBox1.Width
                    GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                End If

                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

                SaveSetting("Setting\Veliciny_Indukce", "Action", "2")

            End If

        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then

            ' The second tab repeats the first tab's logic on its own controls, with one extra
            ' Item21 input: InputBox104 in mode 1 and InputBox107 in mode 2.
            If RadioButton101.Checked = True Then

                With Me.InputBox101
                    .Popis.Text = RadioButton2.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = False
                End With

                With Me.InputBox102
                    .Popis.Text = Translate(Text & "Item11", "Průměr cívky") & " [ d ]"
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                With Me.InputBox103
                    .Popis.Text = Translate(Text & "Item12", "Délka cívky") & " [ l ]"
                    .TextBox.Visible = True
                    .PopisVyber.Visible = False
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                With Me.InputBox104
                    .Popis.Text = Translate(Text & "Item21", "Výška vinutí") & " [ v ]"
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                InputBox105.Visible = False

                ' Unlike the first tab, the result box here is made visible explicitly on every
                ' mode 1 call.
                InputBox106.Visible = True

                InputBox106.Popis.Text = RadioButton101.Text
                InputBox106.Jednotka.Text = "pH"

                InputBox107.Visible = False

                ' With the extra Item21 input, mode 1 has four parameter inputs, so the group ends
                ' at InputBox104.
                GroupBox102.Height = InputBox104.Top + InputBox104.Height + 10

                GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
                GroupBox103.Height = InputBox106.Top + InputBox106.Height + 10

                ' This uses the same picture placement and result-group anchoring rule as the
                ' first tab, applied to PictureBox101 and GroupBox103.
                If Me.PictureBox101.Height > GroupBox102.Height Then
                    PictureBox101.Location = New Point((Me.GroupBox102.Left + Me.GroupBox102.Width) + 10, GroupBox102.Top + 5)
                    GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                    GroupBox103.Width = GroupBox102.Width
                Else
                    PictureBox101.Location = New Point((Me.GroupBox102.Left + Me.GroupBox102.Width) + 10, Me.GroupBox102.Top + 5 + ((Me.GroupBox102.Height - Me.PictureBox101.Height) / 2))
                    GroupBox103.Width = GroupBox101.Width
                    GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                End If

                Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5

                ' This tab's mode is kept under its own section, Action2, so switching modes here
                ' leaves the first tab's stored mode unchanged.
                SaveSetting("Setting\Veliciny_Indukce", "Action2", "1")

            ElseIf RadioButton102.Checked = True Then

                With Me.InputBox101
                    .Popis.Text = RadioButton101.Text
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    .JednotkaCombo.Items.Clear()
                    .JednotkaCombo.Items.Add("μH")
                    .JednotkaCombo.Items.Add("mH")
                    .JednotkaCombo.SelectedIndex = 0
                End With

                With Me.InputBox102
                    .Popis.Text = Translate(Text & "Item13", "Průměr vodiče")
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                With Me.InputBox103
                    .Popis.Text = Translate(Text & "Item14", "Typ izolace")
                    .TextBox.Visible = False
                    .PopisVyber.Visible = True

                    .PopisVyber.Items.Clear()
                    .PopisVyber.Items.Add(Translate(Text & "Combo10301", "lak"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10302", "lak+hedvábí"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10303", "2x hedvábí"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10304", "bavlna"))
                    .PopisVyber.Items.Add(Translate(Text & "Combo10305", "2x bavlna"))

                    .PopisVyber.SelectedIndex = 0

                    .Jednotka.Visible = False
                End With

                With Me.InputBox104
                    .Popis.Text = Translate(Text & "Item11", "Průměr cívky") & " [ d ]"
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                With Me.InputBox105
                    .Visible = True
                    .Popis.Text = Translate(Text & "Item12", "Délka cívky") & " [ l ]"
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                InputBox106.Popis.Text = RadioButton102.Text
                InputBox106.Jednotka.Text = String.Empty

                InputBox107.Visible = True
                InputBox107.Popis.Text = Translate(Text & "Item21", "Výška vinutí") & " [ v ]"
                InputBox107.Jednotka.Text = "mm"

                ' Mode 2 shows five parameter inputs, so the group extends to InputBox105 and the
                ' result group to InputBox107.
                GroupBox102.Height = InputBox105.Top + InputBox105.Height + 10

                GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
                GroupBox103.Height = InputBox107.Top + InputBox107.Height + 10

                If Me.PictureBox101.Height > GroupBox102.Height Then
                    PictureBox101.Location = New Point((Me.GroupBox102.Left + Me.GroupBox102.Width) + 10, GroupBox102.Top + 5)
                    GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                    GroupBox103.Width = GroupBox102.Width
                Else
                    PictureBox101.Location = New Point((Me.GroupBox102.Left + Me.GroupBox102.Width) + 10, Me.GroupBox102.Top + 5 + ((Me.GroupBox102.Height - Me.PictureBox101.Height) / 2))
                    GroupBox103.Width = GroupBox101.Width
                    GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                End If

                Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5

                SaveSetting("Setting\Veliciny_Indukce", "Action2", "2")

            End If

        Else

            ' The third tab only relabels. It changes no group sizes, picture position or panel
            ' height, and it uses the first tab's RadioButton1 and RadioButton2 captions for its
            ' input label.
            If RadioButton201.Checked = True Then

                With Me.InputBox201
                    .Popis.Text = RadioButton2.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = False
                End With

                With Me.InputBox202
                    .Popis.Text = Translate(Text & "Item31", "Hrníčkové jádro")

                    ' The core-size entries are fixed, untranslated strings. The list is rebuilt
                    ' and its first entry preselected in both modes.
                    .PopisVyber.Items.Clear()
                    .PopisVyber.Items.Add("14x8 - H12")
                    .PopisVyber.Items.Add("18x11 - H12")
                    .PopisVyber.Items.Add("18x11 - H22")
                    .PopisVyber.Items.Add("26x16 - H12")
                    .PopisVyber.Items.Add("26x16 - H22")
                    .PopisVyber.Items.Add("36x22 - H12")
                    .PopisVyber.Items.Add("36x22 - H22")

                    .PopisVyber.SelectedIndex = 0

                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = False
                End With

                ' Only the label and the mm unit are set here. The box's other controls keep
                ' whatever state they already have.
                With Me.InputBox203
                    .Popis.Text = Translate(Text & "Item32", "Vzduchová mezera")
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                InputBox204.Popis.Text = RadioButton201.Text
                InputBox204.Jednotka.Text = "pH"

                ' The third tab's mode is stored under section Action3.
                SaveSetting("Setting\Veliciny_Indukce", "Action3", "1")

            ElseIf RadioButton202.Checked = True Then

                With Me.InputBox201
                    .Popis.Text = RadioButton1.Text
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    ' As on the other tabs, the unit list is cleared before refilling so that only
                    ' μH and mH remain, with μH selected.
                    .JednotkaCombo.Items.Clear()
                    .JednotkaCombo.Items.Add("μH")
                    .JednotkaCombo.Items.Add("mH")
                    .JednotkaCombo.SelectedIndex = 0
                End With

                With Me.InputBox202
                    .Popis.Text = Translate(Text & "Item31", "Hrníčkové jádro")

                    .PopisVyber.Items.Clear()
                    .PopisVyber.Items.Add("14x8 - H12")
                    .PopisVyber.Items.Add("18x11 - H12")
                    .PopisVyber.Items.Add("18x11 - H22")
                    .PopisVyber.Items.Add("26x16 - H12")
                    .PopisVyber.Items.Add("26x16 - H22")
                    .PopisVyber.Items.Add("36x22 - H12")
                    .PopisVyber.Items.Add("36x22 - H22")

                    .PopisVyber.SelectedIndex = 0

                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = False
                End With

                With Me.InputBox203
                    .Popis.Text = Translate(Text & "Item32", "Vzduchová mezera")
                    .Jednotka.Visible = True
                    .Jednotka.Text = "mm"
                End With

                InputBox204.Popis.Text = RadioButton202.Text
                ' Mode 2 clears the pH unit that mode 1 puts on the result box.
                InputBox204.Jednotka.Text = String.Empty

                SaveSetting("Setting\Veliciny_Indukce", "Action3", "2")

            End If

        End If

    End Sub

End Class
