' Fills in the captions, colours and positions of a resistor colour-code form that has two tabs: a
' four-band layout and a five-band layout. NahrajList builds lookup keys from the Language prefix
' plus a section path and passes each key to Translate together with Czech text. The returned
' strings go onto tab pages, group boxes and the labelled input controls. It then stacks the
' colour buttons into columns, placing each button from the one placed before it. Finally it sizes
' the group boxes, picture boxes and panels from the finished button grid, so these steps must
' keep their order. Result fields are cleared on every call.
Partial Public Class Prevody_BKRezistor
    Inherits System.Windows.Forms.Form

#Region " Obecné funkce "

    'Nahraj list
    Private Sub NahrajList()
        '-------------------------------------------------------------------------------------------------------------------
        Dim PrevBKR As String = Language & "/Prev_BKRezistor/" 'jazyk
        ' Both prefixes start with Language, so calling this method again after Language changes
        ' relabels the whole form. PrevBKR keys belong to this form's own section, while GLBL keys
        ' cover general words such as the colour names, Value and Tolerance.
        Dim GLBL As String = Language & "/Global/" 'jazyk
        '-------------------------------------------------------------------------------------------------------------------
        ' Prvky listu
        '-------------------------------------------------------------------------------------------------------------------
        TabPage1.Text = Translate(PrevBKR & "TabPage02", "4 proužky") & " (E6)"
        ' The series lists in brackets are literal text appended outside Translate, so they read
        ' the same in every language.
        TabPage2.Text = Translate(PrevBKR & "TabPage01", "5 proužků") & " (E12,E24,E48,E96,E192)"
        '-------------------------------------------------------------------------------------------------------------------
        InputBox1.Popis.Text = Translate(GLBL & "Nominal", "Nominální") & " " & Translate(GLBL & "Value", "hodnota")
        ' The nominal, minimum and maximum boxes get the ohm sign as their unit. The tolerance box
        ' gets only a caption here, so its Jednotka keeps whatever text it already holds.
        InputBox1.Jednotka.Text = "Ω"
        InputBox2.Popis.Text = Translate(GLBL & "Tolerance", "Tolerance")
        ' These captions join two separate Translate results with a space, so the word order is
        ' fixed by this concatenation, not by the translation data.
        InputBox3.Popis.Text = Translate(GLBL & "Minimum", "Minimální") & " " & Translate(GLBL & "Value", "hodnota")
        InputBox3.Jednotka.Text = "Ω"
        InputBox4.Popis.Text = Translate(GLBL & "Maximum", "Maximální") & " " & Translate(GLBL & "Value", "hodnota")
        InputBox4.Jednotka.Text = "Ω"
        '-------------------------------------------------------------------------------------------------------------------
        GroupBox2.Text = Translate(GLBL & "Group03", "Zadání")
        ' Both group boxes of the first tab reuse the same Group03/Group04 keys as the second tab
        ' below.
        GroupBox3.Text = Translate(GLBL & "Group04", "Výsledek")
        ' Clearing every result field means that a call to this method, for example after a
        ' language switch, also wipes any value shown from an earlier calculation on the first
        ' tab.
        InputBox1.Vysledek.Text = String.Empty
        InputBox2.Vysledek.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty
        InputBox4.Vysledek.Text = String.Empty
        '-------------------------------------------------------------------------------------------------------------------
        InputBox101.Popis.Text = Translate(GLBL & "Nominal", "Nominální") & " " & Translate(GLBL & "Value", "hodnota")
        InputBox101.Jednotka.Text = "Ω"
        InputBox102.Popis.Text = Translate(GLBL & "Tolerance", "Tolerance")
        InputBox103.Popis.Text = Translate(GLBL & "Minimum", "Minimální") & " " & Translate(GLBL & "Value", "hodnota")
        InputBox103.Jednotka.Text = "Ω"
        InputBox104.Popis.Text = Translate(GLBL & "Maximum", "Maximální") & " " & Translate(GLBL & "Value", "hodnota")
        InputBox104.Jednotka.Text = "Ω"
        '-------------------------------------------------------------------------------------------------------------------
        GroupBox102.Text = Translate(GLBL & "Group03", "Zadání")
        GroupBox103.Text = Translate(GLBL & "Group04", "Výsledek")
        ' Results on the second tab are cleared in the same way as on the first.
        InputBox101.Vysledek.Text = String.Empty
        InputBox102.Vysledek.Text = String.Empty
        InputBox103.Vysledek.Text = String.Empty
        InputBox104.Vysledek.Text = String.Empty
        '-------------------------------------------------------------------------------------------------------------------
        ' Barevné tlačítka
        '-------------------------------------------------------------------------------------------------------------------
        With Button1
            ' The first column starts at the fixed point (21, 19). Every later button in a column
            ' is placed at the previous button's Top + Height, so the buttons touch with no gap.
            ' Example: with buttons 23 pixels high, Button2 lands at Top 42, Button3 at 65 and
            ' Button10 at 19 + 9*23 = 226.
            .Location = New Point(21, 19)
            ' Only the black buttons get white text (Bila) so their caption stays readable. All
            ' others keep the ForeColor they already have.
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate(GLBL & "Black", "Černá")
        End With
        With Button2
            ' Each position reads the previous button's Location and Height, so these With blocks
            ' must run in this order. Moving one above its predecessor would place it from that
            ' predecessor's earlier location.
            .Location = New Point(Button1.Left, Button1.Top + Button1.Height)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button3
            .Location = New Point(Button2.Left, Button2.Top + Button2.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        With Button4
            .Location = New Point(Button3.Left, Button3.Top + Button3.Height)
            .BackColor = Oranzova : .Text = Translate(GLBL & "Orange", "Oranžová")
        End With
        With Button5
            .Location = New Point(Button4.Left, Button4.Top + Button4.Height)
            .BackColor = Zluta : .Text = Translate(GLBL & "Yellow", "Žlutá")
        End With
        With Button6
            .Location = New Point(Button5.Left, Button5.Top + Button5.Height)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button7
            .Location = New Point(Button6.Left, Button6.Top + Button6.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button8
            .Location = New Point(Button7.Left, Button7.Top + Button7.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        With Button9
            .Location = New Point(Button8.Left, Button8.Top + Button8.Height)
            .BackColor = Seda : .Text = Translate(GLBL & "Grey", "Šedá")
        End With
        With Button10
            .Location = New Point(Button9.Left, Button9.Top + Button9.Height)
            .BackColor = Bila : .Text = Translate(GLBL & "White", "Bílá")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        With Button11
            ' Each new column starts at Top 19, just right of the top button of the previous
            ' column, so a column's horizontal offset depends only on that top button's Width.
            .Location = New Point(Button1.Left + Button1.Width, 19)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate(GLBL & "Black", "Černá")
        End With
        With Button12
            .Location = New Point(Button11.Left, Button11.Top + Button11.Height)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button13
            .Location = New Point(Button12.Left, Button12.Top + Button12.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        With Button14
            .Location = New Point(Button13.Left, Button13.Top + Button13.Height)
            .BackColor = Oranzova : .Text = Translate(GLBL & "Orange", "Oranžová")
        End With
        With Button15
            .Location = New Point(Button14.Left, Button14.Top + Button14.Height)
            .BackColor = Zluta : .Text = Translate(GLBL & "Yellow", "Žlutá")
        End With
        With Button16
            .Location = New Point(Button15.Left, Button15.Top + Button15.Height)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button17
            .Location = New Point(Button16.Left, Button16.Top + Button16.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button18
            .Location = New Point(Button17.Left, Button17.Top + Button17.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        With Button19
            .Location = New Point(Button18.Left, Button18.Top + Button18.Height)
            .BackColor = Seda : .Text = Translate(GLBL & "Grey", "Šedá")
        End With
        With Button20
            .Location = New Point(Button19.Left, Button19.Top + Button19.Height)
            .BackColor = Bila : .Text = Translate(GLBL & "White", "Bílá")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        With Button21
            ' The third column repeats the ten colours of the first two, chained from Button11's
            ' right edge.
            .Location = New Point(Button11.Left + Button11.Width, 19)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate(GLBL & "Black", "Černá")
        End With
        With Button22
            .Location = New Point(Button21.Left, Button21.Top + Button21.Height)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button23
            .Location = New Point(Button22.Left, Button22.Top + Button22.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        With Button24
            .Location = New Point(Button23.Left, Button23.Top + Button23.Height)
            .BackColor = Oranzova : .Text = Translate(GLBL & "Orange", "Oranžová")
        End With
        With Button25
            .Location = New Point(Button24.Left, Button24.Top + Button24.Height)
            .BackColor = Zluta : .Text = Translate(GLBL & "Yellow", "Žlutá")
        End With
        With Button26
            .Location = New Point(Button25.Left, Button25.Top + Button25.Height)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button27
            .Location = New Point(Button26.Left, Button26.Top + Button26.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button28
            .Location = New Point(Button27.Left, Button27.Top + Button27.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        With Button29
            .Location = New Point(Button28.Left, Button28.Top + Button28.Height)
            .BackColor = Seda : .Text = Translate(GLBL & "Grey", "Šedá")
        End With
        With Button30
            .Location = New Point(Button29.Left, Button29.Top + Button29.Height)
            .BackColor = Bila : .Text = Translate(GLBL & "White", "Bílá")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        With Button31
            ' The fourth column ends in gold and silver instead of grey and white, so Button39 and
            ' Button40 take the same rows that Button9 and Button10 take in the first column.
            .Location = New Point(Button21.Left + Button21.Width, 19)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate(GLBL & "Black", "Černá")
        End With
        With Button32
            .Location = New Point(Button31.Left, Button31.Top + Button31.Height)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button33
            .Location = New Point(Button32.Left, Button32.Top + Button32.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        With Button34
            .Location = New Point(Button33.Left, Button33.Top + Button33.Height)
            .BackColor = Oranzova : .Text = Translate(GLBL & "Orange", "Oranžová")
        End With
        With Button35
            .Location = New Point(Button34.Left, Button34.Top + Button34.Height)
            .BackColor = Zluta : .Text = Translate(GLBL & "Yellow", "Žlutá")
        End With
        With Button36
            .Location = New Point(Button35.Left, Button35.Top + Button35.Height)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button37
            .Location = New Point(Button36.Left, Button36.Top + Button36.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button38
            .Location = New Point(Button37.Left, Button37.Top + Button37.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        With Button39
            .Location = New Point(Button38.Left, Button38.Top + Button38.Height)
            .BackColor = Zlata : .Text = Translate(GLBL & "Gold", "Zlatá")
        End With
        With Button40
            .Location = New Point(Button39.Left, Button39.Top + Button39.Height)
            .BackColor = Stribrna : .Text = Translate(GLBL & "Silver", "Stříbrná")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        With Button41
            ' Button41 and Button42 form a short fifth column that starts beside Button32, on the
            ' second row rather than at Top 19, so they line up with the brown and red rows.
            .Location = New Point(Button32.Left + Button32.Width, Button32.Top)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button42
            .Location = New Point(Button41.Left, Button41.Top + Button41.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        With Button43
            ' Button43 to Button45 start beside Button36, the green row, and cover green, blue and
            ' violet. Their left edge matches Button41's only while Button32 and Button36 have the
            ' same Left and Width.
            .Location = New Point(Button36.Left + Button36.Width, Button36.Top)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button44
            .Location = New Point(Button43.Left, Button43.Top + Button43.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button45
            .Location = New Point(Button44.Left, Button44.Top + Button44.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        With Button46
            ' Button46 and Button47 sit beside the gold and silver rows. Button47 is the bottom of
            ' this grid, and the first group box's height is taken from it below.
            .Location = New Point(Button39.Left + Button39.Width, Button39.Top)
            .BackColor = Zlata : .Text = Translate(GLBL & "Gold", "Zlatá")
        End With
        With Button47
            .Location = New Point(Button46.Left, Button46.Top + Button46.Height)
            .BackColor = Stribrna : .Text = Translate(GLBL & "Silver", "Stříbrná")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        'proužek A
        With Button101
            ' Locations are relative to each button's parent control, so reusing (21, 19) from
            ' Button1 lines the two tabs up without the buttons colliding.
            .Location = New Point(21, 19)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate(GLBL & "Black", "Černá")
        End With
        With Button102
            .Location = New Point(Button101.Left, Button101.Top + Button101.Height)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button103
            .Location = New Point(Button102.Left, Button102.Top + Button102.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        With Button104
            .Location = New Point(Button103.Left, Button103.Top + Button103.Height)
            .BackColor = Oranzova : .Text = Translate(GLBL & "Orange", "Oranžová")
        End With
        With Button105
            .Location = New Point(Button104.Left, Button104.Top + Button104.Height)
            .BackColor = Zluta : .Text = Translate(GLBL & "Yellow", "Žlutá")
        End With
        With Button106
            .Location = New Point(Button105.Left, Button105.Top + Button105.Height)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button107
            .Location = New Point(Button106.Left, Button106.Top + Button106.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button108
            .Location = New Point(Button107.Left, Button107.Top + Button107.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        With Button109
            .Location = New Point(Button108.Left, Button108.Top + Button108.Height)
            .BackColor = Seda : .Text = Translate(GLBL & "Grey", "Šedá")
        End With
        With Button110
            .Location = New Point(Button109.Left, Button109.Top + Button109.Height)
            .BackColor = Bila : .Text = Translate(GLBL & "White", "Bílá")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        'proužek B
        With Button111
            ' Numbering jumps from Button120 to Button131 for the next column. Button121 to
            ' Button130 are not placed by this method.
            .Location = New Point(Button101.Left + Button101.Width, 19)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate(GLBL & "Black", "Černá")
        End With
        With Button112
            .Location = New Point(Button111.Left, Button111.Top + Button111.Height)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button113
            .Location = New Point(Button112.Left, Button112.Top + Button112.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        With Button114
            .Location = New Point(Button113.Left, Button113.Top + Button113.Height)
            .BackColor = Oranzova : .Text = Translate(GLBL & "Orange", "Oranžová")
        End With
        With Button115
            .Location = New Point(Button114.Left, Button114.Top + Button114.Height)
            .BackColor = Zluta : .Text = Translate(GLBL & "Yellow", "Žlutá")
        End With
        With Button116
            .Location = New Point(Button115.Left, Button115.Top + Button115.Height)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button117
            .Location = New Point(Button116.Left, Button116.Top + Button116.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button118
            .Location = New Point(Button117.Left, Button117.Top + Button117.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        With Button119
            .Location = New Point(Button118.Left, Button118.Top + Button118.Height)
            .BackColor = Seda : .Text = Translate(GLBL & "Grey", "Šedá")
        End With
        With Button120
            .Location = New Point(Button119.Left, Button119.Top + Button119.Height)
            .BackColor = Bila : .Text = Translate(GLBL & "White", "Bílá")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        'proužek C
        With Button131
            ' Column C starts from the right edge of Button111, the top of column B, by the same
            ' rule as on the first tab.
            .Location = New Point(Button111.Left + Button111.Width, 19)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate(GLBL & "Black", "Černá")
        End With
        With Button132
            .Location = New Point(Button131.Left, Button131.Top + Button131.Height)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button133
            .Location = New Point(Button132.Left, Button132.Top + Button132.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        With Button134
            .Location = New Point(Button133.Left, Button133.Top + Button133.Height)
            .BackColor = Oranzova : .Text = Translate(GLBL & "Orange", "Oranžová")
        End With
        With Button135
            .Location = New Point(Button134.Left, Button134.Top + Button134.Height)
            .BackColor = Zluta : .Text = Translate(GLBL & "Yellow", "Žlutá")
        End With
        With Button136
            .Location = New Point(Button135.Left, Button135.Top + Button135.Height)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button137
            .Location = New Point(Button136.Left, Button136.Top + Button136.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button138
            .Location = New Point(Button137.Left, Button137.Top + Button137.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        With Button139
            .Location = New Point(Button138.Left, Button138.Top + Button138.Height)
            ' As on the first tab, the third full column ends in gold and silver rather than grey
            ' and white.
            .BackColor = Zlata : .Text = Translate(GLBL & "Gold", "Zlatá")
        End With
        With Button140
            .Location = New Point(Button139.Left, Button139.Top + Button139.Height)
            .BackColor = Stribrna : .Text = Translate(GLBL & "Silver", "Stříbrná")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        'proužek D
        With Button141
            ' Column D starts beside Button132, the brown row. The second tab has only three full
            ' columns, so this short column is the fourth, while Button41 is the fifth on the
            ' first tab.
            .Location = New Point(Button132.Left + Button132.Width, Button132.Top)
            .BackColor = Hneda : .Text = Translate(GLBL & "Brown", "Hnědá")
        End With
        With Button142
            .Location = New Point(Button141.Left, Button141.Top + Button141.Height)
            .BackColor = Cervena : .Text = Translate(GLBL & "Red", "Červená")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        'proužek G
        With Button143
            ' Column G starts beside the green row, like Button43 on the first tab.
            .Location = New Point(Button136.Left + Button136.Width, Button136.Top)
            .BackColor = Zelena : .Text = Translate(GLBL & "Green", "Zelená")
        End With
        With Button144
            .Location = New Point(Button143.Left, Button143.Top + Button143.Height)
            .BackColor = Modra : .Text = Translate(GLBL & "Blue", "Modrá")
        End With
        With Button145
            .Location = New Point(Button144.Left, Button144.Top + Button144.Height)
            .BackColor = Fialova : .Text = Translate(GLBL & "Violet", "Fialová")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        'proužek H
        With Button146
            ' Column H sits beside the gold and silver rows of column C.
            .Location = New Point(Button139.Left + Button139.Width, Button139.Top)
            .BackColor = Zlata : .Text = Translate(GLBL & "Gold", "Zlatá")
        End With
        With Button147
            .Location = New Point(Button146.Left, Button146.Top + Button146.Height)
            .BackColor = Stribrna : .Text = Translate(GLBL & "Silver", "Stříbrná")
        End With
        '-------------------------------------------------------------------------------------------------------------------
        'proužek I
        With Button148
            ' Button148 is the only button placed below a short column, and the only one without a
            ' BackColor set here, so it keeps its existing colour. It makes the second tab's grid
            ' one row taller than the first.
            .Location = New Point(Button147.Left, Button147.Top + Button147.Height)
            .Text = Translate(GLBL & "Any", "Žádná")
        End With
        'upravení rozměrů----------------------------------------------------------------------------------------------------
        'panel1
        GroupBox2.Height = Button47.Top + Button47.Height + 10
        ' GroupBox2 has just been sized to Button47's bottom plus a 10-pixel margin, and GroupBox3
        ' is placed 5 pixels below it, so GroupBox2.Height must be final first. Example: with
        ' 23-pixel buttons Button47's bottom is 19 + 10*23 = 249, so GroupBox2 is 259 high.
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        ' InputBox4 is taken as the lowest control in GroupBox3. Its Top is relative to the group
        ' box, so the group ends 10 pixels below it.
        GroupBox3.Height = InputBox4.Top + InputBox4.Height + 10
        ' The picture sits 30 pixels right of Button41's column and is centred vertically on
        ' GroupBox2: half the spare height plus the group's Top. The division yields a Double, and
        ' CInt rounds to the nearest integer with halves going to even. For example, a height of
        ' 259, a picture of 100 and a Top of 10 give 79.5 + 10 = 89.5, which becomes 90.
        PictureBox1.Location = New Point(Button41.Left + Button41.Width + 30, _
                                         CInt((GroupBox2.Height - PictureBox1.Height) / 2 + GroupBox2.Top))
        ' Panel2 wraps its content, ending 30 pixels past the picture's right edge and 5 pixels
        ' under GroupBox3, so both must already be placed.
        Panel2.Width = PictureBox1.Left + PictureBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
        'panel2
        GroupBox102.Height = Button148.Top + Button148.Height + 10
        ' The second tab repeats the same chain, but GroupBox102 is sized from Button148, one row
        ' lower than Button47. With 23-pixel buttons it is 19 + 11*23 + 10 = 282 high, against 259
        ' on the first tab.
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
        GroupBox103.Height = InputBox104.Top + InputBox104.Height + 10
        ' PictureBox101 is offset from Button141 in the fourth column, while PictureBox1 is offset
        ' from Button41 in the fifth, so the two pictures can end up at different horizontal
        ' positions.
        PictureBox101.Location = New Point(Button141.Left + Button141.Width + 30, _
                                         CInt((GroupBox102.Height - PictureBox101.Height) / 2 + GroupBox102.Top))
        Panel102.Width = PictureBox101.Left + PictureBox101.Width + 30
        ' Panel102 is sized like Panel2: 30 pixels past the picture and 5 pixels below the result
        ' group.
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
        '-------------------------------------------------------------------------------------------------------------------
        PictureBox1.Image = ImageList1.Images(0)
        PictureBox101.Image = ImageList1.Images(0)
    End Sub

#End Region

End Class
