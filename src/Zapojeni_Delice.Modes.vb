' Reconfigures the form's input rows whenever the user picks which quantity to solve for, on
' whichever of two tabs is showing. By their units, the first tab's four quantities are two
' voltages and two resistances, and the second tab adds a fifth quantity, a current. The checked
' radio button's caption goes to the result row (InputBox4 or InputBox105), which has a fixed unit
' label. The other captions fill the input rows in ascending button order. Voltage rows show a
' plain "V" label, while resistance and current rows show a unit drop-down that is rebuilt on
' every call. The chosen mode number is then passed to SaveSetting under a separate key for each
' tab.
Partial Public Class Zapojeni_Delice
    Inherits System.Windows.Forms.Form

    Private Sub RadioChanged()
        Dim Sekce As String = Language & "/Zapojeni_Delice/"
        ' Smazat runs before any relabeling, so it sees the rows while they still carry the
        ' previous mode's captions and units.
        Smazat()
        ' Only the visible tab is reconfigured, and the other tab's rows keep their last layout.
        ' The test compares the page's Name, so renaming TabPage1 in the designer would send every
        ' call to the second-tab branch.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Branches below add items to these two combos, so they are emptied first; without
            ' this each call would append another Ω/KΩ/MΩ triple. InputBox1's combo is never
            ' filled in this method, so it is not cleared.
            InputBox2.JednotkaCombo.Items.Clear()
            InputBox3.JednotkaCombo.Items.Clear()
            ' Buttons are tested in order, and the final Else handles RadioButton4. If no button
            ' is checked at all, the form also falls into mode 4.
            If RadioButton1.Checked = True Then
                With InputBox1
                    ' With the first quantity as the result, the other three shift up one row:
                    ' InputBox1 takes RadioButton2's caption, InputBox2 takes RadioButton3's and
                    ' InputBox3 takes RadioButton4's.
                    .Popis.Text = RadioButton2.Text
                End With
                With InputBox2
                    .Popis.Text = RadioButton3.Text
                    ' Both unit controls have their visibility set explicitly, because an earlier
                    ' mode may have left this row as a voltage row, with the label shown and the
                    ' combo hidden.
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    ' Index 0 is plain Ω. Because the list is rebuilt, every mode change resets
                    ' the unit to ohms rather than keeping KΩ or MΩ.
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox3
                    .Popis.Text = RadioButton4.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                ' The result row always uses the fixed label, never a combo. Its text follows the
                ' kind of quantity being solved for: V for the first two buttons and Ω for the
                ' last two.
                InputBox4.Popis.Text = RadioButton1.Text
                InputBox4.Jednotka.Text = "V"
                ' Records the mode as the string "1" to "4" under key Action. The second tab
                ' writes to Action2, so the two choices are stored apart.
                SaveSetting("Setting\Zapojeni_Delice", "Action", "1")
            ElseIf RadioButton2.Checked = True Then
                With InputBox1
                    .Popis.Text = RadioButton1.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox2
                    .Popis.Text = RadioButton3.Text
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox3
                    .Popis.Text = RadioButton4.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox4.Popis.Text = RadioButton2.Text
                InputBox4.Jednotka.Text = "V"
                SaveSetting("Setting\Zapojeni_Delice", "Action", "2")
            ElseIf RadioButton3.Checked = True Then
                With InputBox1
                    .Popis.Text = RadioButton1.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox2
                    .Popis.Text = RadioButton2.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox3
                    .Popis.Text = RadioButton4.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox4.Popis.Text = RadioButton3.Text
                ' The result row shows Ω as a fixed text, so a resistance result carries no KΩ or
                ' MΩ choice the way resistance inputs do.
                InputBox4.Jednotka.Text = "Ω"
                SaveSetting("Setting\Zapojeni_Delice", "Action", "3")
            Else
                With InputBox1
                    .Popis.Text = RadioButton1.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox2
                    .Popis.Text = RadioButton2.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox3
                    .Popis.Text = RadioButton3.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox4.Popis.Text = RadioButton4.Text
                InputBox4.Jednotka.Text = "Ω"
                SaveSetting("Setting\Zapojeni_Delice", "Action", "4")
            End If
        Else
            ' On this tab, three rows can carry a drop-down. InputBox104 switches between a
            ' current list and a resistance list depending on the mode, so all three lists are
            ' emptied before any branch refills them.
            InputBox102.JednotkaCombo.Items.Clear()
            InputBox103.JednotkaCombo.Items.Clear()
            InputBox104.JednotkaCombo.Items.Clear()
            ' Again the buttons are tested in order. The final Else handles RadioButton105, and it
            ' also handles the case where none of the five buttons is checked.
            If RadioButton101.Checked = True Then
                With InputBox101
                    .Popis.Text = RadioButton102.Text
                End With
                With InputBox102
                    .Popis.Text = RadioButton103.Text
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox103
                    .Popis.Text = RadioButton104.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                ' In modes 1 to 4, the fourth input row always holds RadioButton105's quantity,
                ' the current.
                With InputBox104
                    .Popis.Text = RadioButton105.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    ' Current rows offer only mA and A, and index 0 preselects mA.
                    .JednotkaCombo.Items.Add("mA")
                    .JednotkaCombo.Items.Add("A")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox105.Popis.Text = RadioButton101.Text
                InputBox105.Jednotka.Text = "V"
                SaveSetting("Setting\Zapojeni_Delice", "Action2", "1")
            ElseIf RadioButton102.Checked = True Then
                With InputBox101
                    .Popis.Text = RadioButton101.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox102
                    .Popis.Text = RadioButton103.Text
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox103
                    .Popis.Text = RadioButton104.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox104
                    .Popis.Text = RadioButton105.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("mA")
                    .JednotkaCombo.Items.Add("A")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox105.Popis.Text = RadioButton102.Text
                InputBox105.Jednotka.Text = "V"
                SaveSetting("Setting\Zapojeni_Delice", "Action2", "2")
            ElseIf RadioButton103.Checked = True Then
                With InputBox101
                    .Popis.Text = RadioButton101.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox102
                    .Popis.Text = RadioButton102.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox103
                    .Popis.Text = RadioButton104.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox104
                    .Popis.Text = RadioButton105.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("mA")
                    .JednotkaCombo.Items.Add("A")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox105.Popis.Text = RadioButton103.Text
                InputBox105.Jednotka.Text = "Ω"
                SaveSetting("Setting\Zapojeni_Delice", "Action2", "3")
            ElseIf RadioButton104.Checked = True Then
                With InputBox101
                    .Popis.Text = RadioButton101.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox102
                    .Popis.Text = RadioButton102.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox103
                    .Popis.Text = RadioButton103.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox104
                    .Popis.Text = RadioButton105.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("mA")
                    .JednotkaCombo.Items.Add("A")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox105.Popis.Text = RadioButton104.Text
                InputBox105.Jednotka.Text = "Ω"
                SaveSetting("Setting\Zapojeni_Delice", "Action2", "4")
            Else
                With InputBox101
                    .Popis.Text = RadioButton101.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox102
                    .Popis.Text = RadioButton102.Text
                    .JednotkaCombo.Visible = False
                    .Jednotka.Visible = True
                    .Jednotka.Text = "V"
                End With
                With InputBox103
                    .Popis.Text = RadioButton103.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox104
                    .Popis.Text = RadioButton104.Text
                    .Jednotka.Visible = False
                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("Ω")
                    .JednotkaCombo.Items.Add("KΩ")
                    .JednotkaCombo.Items.Add("MΩ")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                InputBox105.Popis.Text = RadioButton105.Text
                ' The result row shows mA as a fixed text, with no switch to A, in the same way
                ' resistance results are fixed to Ω.
                InputBox105.Jednotka.Text = "mA"
                ' Action2 takes the values "1" to "5", one more mode than the first tab's Action
                ' key, which takes "1" to "4".
                SaveSetting("Setting\Zapojeni_Delice", "Action2", "5")
            End If
        End If
    End Sub
End Class
