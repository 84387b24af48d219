' Lays out two groups of input rows on this form according to which option button is checked, and
' checks the values typed into the first two rows of the first group. In each group, RadioSet
' makes the checked button's quantity the result row (InputBox4 or InputBox105). It gives the
' remaining quantities, in button order, to the input rows, each with either a fixed unit label or
' a unit drop-down. The Kontrola functions read the same radio state to choose the range a typed
' value must fall in, and the Validating handlers turn their verdict into an ErrorProvider message
' on the row. KontrolaInputBox2 also reads the unit index of the drop-down that RadioSet fills, so
' its scaling only matches what the labels show after RadioSet has run for the current buttons.
Partial Public Class Zapojeni_Delice
    Inherits System.Windows.Forms.Form

#Region "Radio Button"
    ''' <summary>
    ''' Lays the form out twice: a first pass, then a reset of drop-downs and results, then a second
    ''' pass that lays out each group on its own; whatever the second pass sets is what stays on
    ''' screen. In each group the checked button becomes the output row and its Text becomes that
    ''' row's label. Voltage rows get a fixed "V" label, resistance rows get an Ω/KΩ/MΩ drop-down
    ''' set to Ω, and the second group's current row gets mA/A. When no button of a group is
    ''' checked, the final Else branch is taken, exactly as when the group's last button is checked.
    ''' </summary>
    Private Sub RadioSet()
        Dim RB As String = Language & "/Zapojeni_Delice/"
        Smazat()
        ' The drop-downs must be emptied first because every branch appends with Items.Add;
        ' without this, each call would stack another Ω/KΩ/MΩ set onto the lists.
        InputBox2.JednotkaCombo.Items.Clear()
        InputBox3.JednotkaCombo.Items.Clear()
        ' Button 1 checked: its quantity is the output, so rows 1, 2 and 3 take buttons 2, 3 and 4
        ' in that order, and row 4 is labelled with button 1 and unit V.
        If RadioButton1.Checked Then
            ' Only the label is set for InputBox1 in this branch, so its unit label and drop-down
            ' keep whatever visibility the previous layout left; every other branch switches it to
            ' a fixed V label.
            With InputBox1
                .Popis.Text = RadioButton2.Text
            End With
            With InputBox2
                .Popis.Text = RadioButton3.Text
                .JednotkaCombo.Visible = True
                .Jednotka.Visible = False
                ' Items go in at indexes 0, 1, 2 as Ω, KΩ, MΩ; KontrolaInputBox2 treats index 1 as
                ' ×1000 and index 2 as ×1,000,000, so this order must not change.
                .JednotkaCombo.Items.Add("Ω")
                .JednotkaCombo.Items.Add("KΩ")
                .JednotkaCombo.Items.Add("MΩ")
                ' Setting index 0 needs the items just added; on an empty list this assignment
                ' would throw ArgumentOutOfRangeException.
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
            ' InputBox4 is the first group's output row: it takes the checked button's text, and
            ' its unit is plain text, V for buttons 1 and 2 and Ω for buttons 3 and 4.
            InputBox4.Popis.Text = RadioButton1.Text
            InputBox4.Jednotka.Text = "V"
        ElseIf RadioButton2.Checked Then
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
        ElseIf RadioButton3.Checked Then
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
            InputBox4.Jednotka.Text = "Ω"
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
            ' The second group's drop-downs are emptied for the same reason as the first group's,
            ' before its branches append to them.
            InputBox102.JednotkaCombo.Items.Clear()
            InputBox103.JednotkaCombo.Items.Clear()
            InputBox104.JednotkaCombo.Items.Clear()
            ' The second group follows the first with one extra quantity. Buttons 101 to 104 map
            ' onto rows 101 to 104 in the same pattern. Button 105's quantity sits in row 104 with
            ' an mA/A drop-down unless button 105 itself is the output.
            If RadioButton101.Checked Then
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
                ' Row 104 holds button 105's quantity: index 0 is mA and index 1 is A.
                With InputBox104
                    .Popis.Text = RadioButton105.Text
                    .Jednotka.Visible = False

                    .JednotkaCombo.Visible = True
                    .JednotkaCombo.Items.Add("mA")
                    .JednotkaCombo.Items.Add("A")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                ' InputBox105 is the second group's output row; V here because button 101's
                ' quantity is a voltage.
                InputBox105.Popis.Text = RadioButton101.Text
                InputBox105.Jednotka.Text = "V"
            ElseIf RadioButton102.Checked Then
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
            ElseIf RadioButton103.Checked Then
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
            ElseIf RadioButton104.Checked Then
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
                InputBox105.Jednotka.Text = "mA"
                ' Passes the path, the name Action2 and the value "5" to SaveSetting. This path is
                ' reached only when the first group and the second group are both in their last
                ' branch, and the second pass below does not repeat this call.
                SaveSetting("Setting\Zapojeni_Delice", "Action2", "5")
            End If
        End If
        ' Second pass: drop-downs are emptied again and both groups are laid out anew, so nothing
        ' the first pass put into the lists survives.
        Smazat()
        InputBox2.JednotkaCombo.Items.Clear()
        InputBox3.JednotkaCombo.Items.Clear()
        InputBox102.JednotkaCombo.Items.Clear()
        InputBox103.JednotkaCombo.Items.Clear()
        InputBox104.JednotkaCombo.Items.Clear()
        ' Clearing the result text of rows 4 to 6 and 105 to 107 keeps a value computed for the
        ' previous layout from showing under the new labels.
        InputBox4.Vysledek.Text = String.Empty
        InputBox5.Vysledek.Text = String.Empty
        InputBox6.Vysledek.Text = String.Empty
        InputBox105.Vysledek.Text = String.Empty
        InputBox106.Vysledek.Text = String.Empty
        InputBox107.Vysledek.Text = String.Empty
        ' Same four-way choice for the first group as in the first pass; these settings are the
        ' ones that remain on the form.
        If RadioButton1.Checked Then
            With InputBox1
                .Popis.Text = RadioButton2.Text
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
            InputBox4.Popis.Text = RadioButton1.Text
            InputBox4.Jednotka.Text = "V"
        ElseIf RadioButton2.Checked Then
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
        ElseIf RadioButton3.Checked Then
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
            InputBox4.Jednotka.Text = "Ω"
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
        End If
        ' The second group is now decided without looking at the first group, so it is laid out
        ' whichever first-group button is checked; in the first pass this happened only under the
        ' first group's last branch.
        If RadioButton101.Checked Then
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
            With InputBox104
                .Popis.Text = RadioButton105.Text
                .Jednotka.Visible = False

                .JednotkaCombo.Visible = True
                .JednotkaCombo.Items.Add("mA")
                .JednotkaCombo.Items.Add("A")
                .JednotkaCombo.SelectedIndex = 0
            End With
            InputBox105.Popis.Text = RadioButton101.Text
            InputBox105.Jednotka.Text = "V"
        ElseIf RadioButton102.Checked Then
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
        ElseIf RadioButton103.Checked Then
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
        ElseIf RadioButton104.Checked Then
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
            ' With button 105's quantity as the output, row 105 shows mA as fixed text, matching
            ' index 0 of the mA/A list the other branches give row 104.
            InputBox105.Popis.Text = RadioButton105.Text
            InputBox105.Jednotka.Text = "mA"
        End If

    End Sub
#End Region

#Region "Kontrola textu"
    ''' <summary>
    ''' An empty string counts as valid, so leaving the row blank never raises an error. Otherwise
    ''' the text must convert to a number from 1 to 99999 inclusive. Examples: "230" passes; "0.5"
    ''' and "120000" fail the range; "abc" fails through the Catch. On failure StrError gets the
    ''' message and False is returned; on success StrError is not touched.
    ''' </summary>
    Private Overloads Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        ' Prefix for the message keys passed to Translate, built from the current Language.
        Dim RB As String = Language & "/Global/"
        '______Vstupní parametry '___________'___________'___________
        If RN.Length = 0 Then
            Return True
        End If
        '______Kontrola číselných zadání '__________'___________'___________

        Try
            ' RN is a String compared with numbers, so VB converts it at run time; Or evaluates
            ' both sides, and any conversion failure jumps to the Catch below.
            If RN < 1 Or RN > 99999 Then
                StrError = Translate(RB & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                Return False
            End If
        Catch
            ' Text that cannot be read as a number ends with the same range message as an
            ' out-of-range value.
            StrError = Translate(RB & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
            Return False
        End Try


        '______Vše OK '__________'___________'___________
        Return True
    End Function
    ''' <summary>
    ''' Runs when InputBox1 is validated. e.Cancel is left unchanged, so the check itself does not
    ''' block the move. On failure it shows the message beside the text box and calls Focus on it.
    ''' </summary>
    Private Sub InputBox1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String = Nothing
        If Not KontrolaInputBox1(InputBox1.TextBox.Text, StrError) Then
            Me.InputBox1.ErrorProvider.SetError(Me.InputBox1.TextBox, StrError)
            Me.InputBox1.TextBox.Focus()
        Else
            ' Passing Nothing removes any error icon left from an earlier failed check.
            Me.InputBox1.ErrorProvider.SetError(Me.InputBox1.TextBox, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' The range depends on what RadioSet put in row 2. With button 3 or 4 checked it is a voltage,
    ''' checked as 1 to 99999 V like row 1. In any other state (button 1, button 2 or none checked)
    ''' it is a resistance, scaled to ohms by the selected unit and then checked against 1 Ω to 999
    ''' MΩ. As in KontrolaInputBox1, an empty string is accepted.
    ''' </summary>
    Private Overloads Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim RB As String = Language & "/Global/"
        '______Vstupní parametry '___________'___________'___________
        If RN.Length = 0 Then
            Return True
        End If
        '______Kontrola číselných zadání '__________'___________'___________
        If RadioButton3.Checked Or RadioButton4.Checked Then
            Try
                If RN < 1 Or RN > 99999 Then
                    StrError = Translate(RB & "Info01", "Povolená hodnota (Min;Max") & ": 1 V; 99999 V"
                    Return False
                End If
            Catch
                StrError = Translate(RB & "Info01", "Povolená hodnota (Min;Max") & ": 1 V; 99999 V"
                Return False
            End Try


        Else
            Try

                ' Scaling reads InputBox2's own text and drop-down, not RN, so the result only
                ' relates to RN when RN is that row's text, as in the handler. Index 0 (Ω) leaves
                ' RN as typed.
                If InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                    ' The product is stored back into the String RN, so the comparison below
                    ' converts it again. Example: "2.2" with KΩ gives 2200, which is in range.
                    RN = InputBox2.TextBox.Text * 1000
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox2.TextBox.Text * 1000000
                End If
                ' 999000000 is 999 MΩ expressed in ohms, matching the message. "1000" with MΩ
                ' gives 1,000,000,000 and fails the upper bound; "0.5" with Ω fails the lower
                ' bound.
                If RN < 1 Or RN > 999000000 Then
                    StrError = Translate(RB & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                    Return False
                End If
            Catch
                ' Non-numeric text fails at the multiplication or the comparison and lands here
                ' with the resistance message.
                StrError = Translate(RB & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                Return False
            End Try


        End If
        '______Vše OK '__________'___________'___________
        Return True
    End Function
    ''' <summary>
    ''' Handled the same way as InputBox1_Validating, but with KontrolaInputBox2's mode-dependent
    ''' range.
    ''' </summary>
    Private Sub InputBox2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim StrError As String = Nothing
        If Not KontrolaInputBox2(InputBox2.TextBox.Text, StrError) Then
            Me.InputBox2.ErrorProvider.SetError(Me.InputBox2.TextBox, StrError)
            Me.InputBox2.TextBox.Focus()
        Else
            Me.InputBox2.ErrorProvider.SetError(Me.InputBox2.TextBox, Nothing)
        End If
    End Sub
#End Region

End Class
