' Computes coil inductance, or turns and winding size from a given inductance, for three tabs,
' reading InputBox text fields and writing their result fields. Vypocet branches on the selected
' tab and then on a radio button. One option evaluates a closed formula for inductance and passes
' it through PrevJednotek to choose a unit suffix. The other solves for turns, on the first two
' tabs by fixed-point iteration using the insulated wire diameter. Vodic_izolace supplies that
' diameter through shared fields: Vypocet sets PrumerVodice1 or PrumerVodice101, calls it, then
' reads IzolVodic1 or IzolVodic101, both methods choosing the pair from the same TabControl1
' selection. Validation errors abort with a dialog, empty inputs abort silently, and exceptions
' are caught per tab and reported through StandardChyba.
Partial Public Class Veliciny_Indukce
    Inherits Form

    ''' <summary>
    ''' Reads the inputs of the visible tab, checks them and writes results into the InputBox result
    ''' fields; nothing is returned. Text is converted to numbers implicitly wherever it is used, so
    ''' non-numeric text raises an exception, which that tab's Catch turns into StandardChyba.
    ''' </summary>
    Public Sub Vypocet()
        'Na zaklade zvoleneho taskPage uskutecni vypocty
        Dim lang As String = Language & "/Global/"
        Dim lang_app As String = Language & "/Veliciny_Indukce/"

        ' TabPage1 and TabPage2 are matched by name, and every other tab falls through to the last
        ' branch, so renaming a tab page changes which calculation runs.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Try
                ' Only element 0 of each array is used; the arrays act as plain holders.
                Dim VysledekIndRad(0) As Double
                Dim Cidla(1) As Double

                ' RadioButton1 selects inductance from turns and two dimensions; otherwise turns
                ' and winding length are solved from a given inductance.
                If RadioButton1.Checked = True Then
                    ' A pending ErrorProvider message on any input this path uses blocks the
                    ' calculation with a dialog. Or does not short-circuit, so all three lookups
                    ' run.
                    If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Or InputBox3.ErrorProvider.GetError(InputBox3.TextBox) <> "" Then
                        MessageBox.Show(Translate(lang & "Info02", "Oprav všechny chyby") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' Empty fields end the calculation silently and leave earlier results on
                    ' screen.
                    If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Or InputBox3.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    ' Both dimensions are divided by 10 before use. Example: turns 100, InputBox2
                    ' 20 and InputBox3 50 become 2 and 5, giving a numerator of π²·10000·4·0.001 ≈
                    ' 394.78 and a denominator of 5·(1 + 0.45·2/5) = 5.9, so the result is ≈
                    ' 66.91. An InputBox3 of 0 yields NaN in Double arithmetic, not an exception.
                    VysledekIndRad(0) = PI ^ 2 * InputBox1.TextBox.Text ^ 2 * (InputBox2.TextBox.Text / 10) ^ 2 * 0.001 / ((InputBox3.TextBox.Text / 10) * (1 + 0.45 * ((InputBox2.TextBox.Text / 10) / (InputBox3.TextBox.Text / 10))))

                    ' Prev and ZJedInv are handed to PrevJednotek and read back afterwards: Prev
                    ' is displayed and ZJedInv chooses the unit suffix. DotVlev starts at 0 and
                    ' ZakJed at 4, the same pair used on every tab.
                    Dim Prev As Double
                    Dim DotVlev As Byte = 0

                    Dim ZakJed As Byte = 4
                    Dim ZJedInv As String = "u"
                    Prev = VysledekIndRad(0)
                    PrevJednotek(Prev, ZJedInv, DotVlev, ZakJed)
                    InputBox5.Vysledek.Text = Format(Prev, Desetiny)

                    ' ZJedInv is a String compared with integers, so VB converts it to a number.
                    ' Values 0 to 3 map to pH, nH, μH and mH, and any other number shows H.
                    If ZJedInv = 0 Then
                        InputBox5.Jednotka.Text = "pH"
                    ElseIf ZJedInv = 1 Then
                        InputBox5.Jednotka.Text = "nH"
                    ElseIf ZJedInv = 2 Then
                        InputBox5.Jednotka.Text = "μH"
                    ElseIf ZJedInv = 3 Then
                        InputBox5.Jednotka.Text = "mH"
                    Else
                        InputBox5.Jednotka.Text = "H"
                    End If
                Else
                    ' The inverse path takes InputBox4 instead of InputBox3. InputBox3 is not
                    ' checked here, yet Vodic_izolace still reads its selection.
                    If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Or InputBox4.ErrorProvider.GetError(InputBox4.TextBox) <> "" Then
                        MessageBox.Show(Translate(lang & "Info02", "Oprav všechny chyby") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If


                    If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Or InputBox4.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    ' Index 0 takes the value as entered and index 1 multiplies it by 1000, so
                    ' both units end up on one scale; any other index leaves Cidla(0) at 0.
                    Select Case InputBox1.JednotkaCombo.SelectedIndex
                        Case 0
                            Cidla(0) = InputBox1.TextBox.Text
                        Case 1
                            Cidla(0) = InputBox1.TextBox.Text * 1000
                    End Select

                    ' PrumerVodice1 must be set before Vodic_izolace runs, because that method
                    ' looks it up together with InputBox3's insulation choice and writes
                    ' IzolVodic1.
                    PrumerVodice1 = InputBox2.TextBox.Text
                    Vodic_izolace()
                    ' A value of 0 means the bare diameter is not in the table or the chosen
                    ' insulation has no entry for it; focus goes to the insulation selector.
                    If IzolVodic1 = 0 Then
                        MessageBox.Show(Translate(lang_app & "Err01", "Chybný typ vodiče. Zkontroluj průměr vodiče a typ izolace") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox3.Focus()
                        Exit Sub
                    End If

                    ' The wait cursor is set on MDIEasyElectro and must be reset on both the
                    ' normal path and the exception path.
                    MDIEasyElectro.Cursor = Cursors.WaitCursor

                    ' VyskaPred is the current winding length estimate in the same /10 scale as
                    ' the diameter, starting at 5. VyskaTeprve keeps the previous estimate for the
                    ' stop test.
                    Dim VyskaPred As Double = 5, VyskaTeprve As Double, Iterace As Integer

                    ' The loop ends only when two successive lengths are exactly equal or after
                    ' 1000 passes; the last estimate is used in either case.
                    Do
                        Iterace = Iterace + 1
                        VyskaTeprve = VyskaPred
                        ' Turns come from the forward formula solved for N at the current length.
                        ' Example: Cidla(0) 100, InputBox4 20 (→2) and length 5 give 100·5·1.18 /
                        ' (π²·4·0.001) ≈ 14945, so N ≈ 122.25.
                        VysledekIndRad(0) = Math.Sqrt(Cidla(0) * VyskaPred * (1 + 0.45 * (CDbl((InputBox4.TextBox.Text) / 10) / VyskaPred)) / (PI ^ 2 * CDbl((InputBox4.TextBox.Text) / 10) ^ 2 * 0.001))
                        ' The next length is turns times the insulated diameter, divided by 10.
                        ' With IzolVodic1 0.44 the example gives 122.25·0.44/10 ≈ 5.38, which
                        ' feeds the next pass.
                        VyskaPred = VysledekIndRad(0) * IzolVodic1 / 10
                    Loop Until VyskaPred = VyskaTeprve Or Iterace = 1000

                    MDIEasyElectro.Cursor = Cursors.Default

                    ' Turns are rounded to a whole number, and the length is multiplied back by 10
                    ' to undo the scaling.
                    InputBox5.Vysledek.Text = Math.Round(VysledekIndRad(0), 0)
                    InputBox6.Vysledek.Text = Format(VyskaPred * 10, Desetiny)
                End If

            Catch ex As Exception
                ' Without this reset, an exception inside the iteration would leave the wait
                ' cursor showing.
                MDIEasyElectro.Cursor = Cursors.Default
                StandardChyba()
            End Try

        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            Try
                ' TypC(0) holds the combined radius term, TypC(1) the inductance or the turns, and
                ' TypC(2) the winding height estimate in the inverse path.
                Dim TypC(2) As Double
                Dim Cidla2(1) As Double

                ' RadioButton101 selects inductance from turns and three dimensions; otherwise
                ' turns and winding height are solved from a given inductance.
                If RadioButton101.Checked = True Then
                    If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Or InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> "" Or InputBox103.ErrorProvider.GetError(InputBox103.TextBox) <> "" Or InputBox104.ErrorProvider.GetError(InputBox104.TextBox) <> "" Then
                        MessageBox.Show(Translate(lang & "Info02", "Oprav všechny chyby") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If InputBox101.TextBox.Text = String.Empty Or InputBox102.TextBox.Text = String.Empty Or InputBox103.TextBox.Text = String.Empty Or InputBox104.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    ' The radius term is half of InputBox102 plus half of InputBox104, each
                    ' divided by 10. Example: 20 and 5 give 1 + 0.25 = 1.25.
                    TypC(0) = (((InputBox102.TextBox.Text) / 10) / 2) + (((InputBox104.TextBox.Text) / 10) / 2)
                    ' Continuing the example with turns 200 and InputBox103 10 (→1):
                    ' 0.315·1.25²·40000 = 19687.5, divided by 6·1.25 + 9·1 + 10·0.5 = 21.5, gives
                    ' ≈ 915.7 before unit rescaling.
                    TypC(1) = ((0.315 * (TypC(0)) ^ 2 * InputBox101.TextBox.Text ^ 2) / (6 * TypC(0) + 9 * CDbl(InputBox103.TextBox.Text / 10) + 10 * CDbl(InputBox104.TextBox.Text / 10)))

                    ' Rescaling and suffix choice work as on TabPage1, with the output going to
                    ' InputBox106.
                    Dim Prev2 As Double
                    Dim DotVlev2 As Byte = 0

                    Dim ZakJed2 As Byte = 4
                    Dim ZJedInv2 As String = "u"
                    Prev2 = TypC(1)
                    PrevJednotek(Prev2, ZJedInv2, DotVlev2, ZakJed2)
                    InputBox106.Vysledek.Text = Format(Prev2, Desetiny)

                    If ZJedInv2 = 0 Then
                        InputBox106.Jednotka.Text = "pH"
                    ElseIf ZJedInv2 = 1 Then
                        InputBox106.Jednotka.Text = "nH"
                    ElseIf ZJedInv2 = 2 Then
                        InputBox106.Jednotka.Text = "μH"
                    ElseIf ZJedInv2 = 3 Then
                        InputBox106.Jednotka.Text = "mH"
                    Else
                        InputBox106.Jednotka.Text = "H"
                    End If
                Else
                    ' Here InputBox105 replaces InputBox103 as the length input, InputBox102
                    ' supplies the bare wire diameter and InputBox104 enters the radius term.
                    If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Or InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> "" Or InputBox104.ErrorProvider.GetError(InputBox104.TextBox) <> "" Or InputBox105.ErrorProvider.GetError(InputBox105.TextBox) <> "" Then
                        MessageBox.Show(Translate(lang & "Info02", "Oprav všechny chyby") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If InputBox101.TextBox.Text = String.Empty Or InputBox102.TextBox.Text = String.Empty Or InputBox104.TextBox.Text = String.Empty Or InputBox105.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    ' The entered inductance is scaled as on TabPage1; an unexpected index leaves
                    ' Cidla2(0) at 0.
                    Select Case InputBox101.JednotkaCombo.SelectedIndex
                        Case 0
                            Cidla2(0) = InputBox101.TextBox.Text
                        Case 1
                            Cidla2(0) = InputBox101.TextBox.Text * 1000
                    End Select

                    ' PrumerVodice101 must be set before the call. With TabPage2 selected,
                    ' Vodic_izolace reads it together with InputBox103's insulation choice.
                    PrumerVodice101 = InputBox102.TextBox.Text
                    Vodic_izolace()
                    If IzolVodic101 = 0 Then
                        MessageBox.Show(Translate(lang_app & "Err01", "Chybný typ vodiče. Zkontroluj průměr vodiče a typ izolace") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox103.Focus()
                        Exit Sub
                    End If

                    MDIEasyElectro.Cursor = Cursors.WaitCursor

                    ' The winding height estimate starts at 0.5, in the /10 scale.
                    TypC(2) = 0.5

                    Dim TypCTeprve As Double, Iterace As Integer

                    ' The stop rule matches TabPage1: exact equality of successive heights, or
                    ' 1000 passes.
                    Do
                        Iterace = Iterace + 1
                        TypCTeprve = TypC(2)
                        ' The radius term is rebuilt on each pass from InputBox104 and the
                        ' previous height, so TypC(0) moves as the height converges.
                        TypC(0) = (((InputBox104.TextBox.Text) / 10) / 2) + ((TypCTeprve / 2))
                        ' The forward formula is solved for turns, using InputBox105/10 as the
                        ' length term and the previous height as the height term.
                        TypC(1) = Math.Sqrt(((Cidla2(0) * ((6 * TypC(0)) + (9 * (InputBox105.TextBox.Text / 10)) + 10 * TypCTeprve)) / (0.315 * (TypC(0)) ^ 2)))
                        ' Height is turns · IzolVodic101² / InputBox105 / 10. Example: 300 turns,
                        ' IzolVodic101 0.44 and InputBox105 10 give 300·0.44/10·0.44/10 ≈ 0.58,
                        ' which is shown as 5.81 after the ×10 below.
                        TypC(2) = TypC(1) * IzolVodic101 / ((InputBox105.TextBox.Text / 10) * 10) * IzolVodic101 / 10
                    Loop Until TypC(2) = TypCTeprve Or Iterace = 1000

                    MDIEasyElectro.Cursor = Cursors.Default

                    ' Format returns a string, which VB turns back into a number for this
                    ' comparison, so the test uses the displayed, rounded height. A height below
                    ' one insulated diameter rejects the result and clears both outputs.
                    If Format(TypC(2) * 10, Desetiny) < IzolVodic101 Then
                        MessageBox.Show(Translate(lang_app & "Err02", "Zadané hodnoty cívky jsou chybné") & "." & ControlChars.Lf & Translate(lang_app & "Err03", "Vypočítaná výška vinutí ( v ) je menší než průměr izolovaného vodiče") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox106.Vysledek.Text = String.Empty
                        InputBox107.Vysledek.Text = String.Empty
                        InputBox101.Focus()
                        Exit Sub
                    End If

                    ' Turns are rounded to a whole number, and the height is multiplied back by
                    ' 10.
                    InputBox106.Vysledek.Text = Math.Round(TypC(1), 0)
                    InputBox107.Vysledek.Text = Format(TypC(2) * 10, Desetiny)
                End If

            Catch ex As Exception
                ' An exception inside the iteration would otherwise leave the wait cursor showing.
                MDIEasyElectro.Cursor = Cursors.Default
                StandardChyba()
            End Try

        Else
            Try
                ' Lcylin_solen(0) holds the given inductance in the inverse path, and VysledekL
                ' holds the result of either path.
                Dim Lcylin_solen(1) As Double
                Dim VysledekL As Double
                ' RadioButton201 computes inductance from turns; otherwise turns are computed from
                ' inductance. Both directions use the same coefficient table.
                If RadioButton201.Checked = True Then
                    If InputBox201.ErrorProvider.GetError(InputBox201.TextBox) <> "" Or InputBox203.ErrorProvider.GetError(InputBox203.TextBox) <> "" Then
                        MessageBox.Show(Translate(lang & "Info02", "Oprav všechny chyby") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If InputBox201.TextBox.Text = String.Empty Or InputBox203.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    ' PokusLcylin is chosen by the InputBox202 selection (0 to 6) and the range of
                    ' the InputBox203 value, with inclusive upper bounds. Exactly 0 gives each
                    ' row's largest coefficient, while negative values, values above 2 or no
                    ' selection leave it at 0. Each test converts the text again, and And
                    ' evaluates both sides.
                    Dim PokusLcylin As Double
                    Select Case InputBox202.PopisVyber.SelectedIndex
                        Case 0
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 1500
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.19 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.19 And InputBox203.TextBox.Text <= 0.35 Then
                                PokusLcylin = 100
                            ElseIf InputBox203.TextBox.Text > 0.35 And InputBox203.TextBox.Text <= 0.7 Then
                                PokusLcylin = 63
                            ElseIf InputBox203.TextBox.Text > 0.7 And InputBox203.TextBox.Text <= 2.0 Then
                                PokusLcylin = 40
                            End If
                        Case 1
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 2000
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.18 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.18 And InputBox203.TextBox.Text <= 0.32 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.32 And InputBox203.TextBox.Text <= 0.64 Then
                                PokusLcylin = 100
                            ElseIf InputBox203.TextBox.Text > 0.64 And InputBox203.TextBox.Text <= 2.0 Then
                                PokusLcylin = 63
                            End If
                        Case 2
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 2500
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.1 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.1 And InputBox203.TextBox.Text <= 0.2 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.2 And InputBox203.TextBox.Text <= 0.34 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.34 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 100
                            End If
                        Case 3
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 3200
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.13 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.13 And InputBox203.TextBox.Text <= 0.2 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.2 And InputBox203.TextBox.Text <= 0.4 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.4 And InputBox203.TextBox.Text <= 0.8 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.8 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 100
                            End If
                        Case 4
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 4200
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.1 Then
                                PokusLcylin = 1000
                            ElseIf InputBox203.TextBox.Text > 0.1 And InputBox203.TextBox.Text <= 0.15 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.15 And InputBox203.TextBox.Text <= 0.24 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.24 And InputBox203.TextBox.Text <= 0.42 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.42 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 160
                            End If
                        Case 5
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 5000
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.2 Then
                                PokusLcylin = 1000
                            ElseIf InputBox203.TextBox.Text > 0.2 And InputBox203.TextBox.Text <= 0.35 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.35 And InputBox203.TextBox.Text <= 0.63 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.63 And InputBox203.TextBox.Text <= 1.22 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 1.22 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 160
                            End If
                        Case 6
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 8000
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.1 Then
                                PokusLcylin = 1600
                            ElseIf InputBox203.TextBox.Text > 0.1 And InputBox203.TextBox.Text <= 0.21 Then
                                PokusLcylin = 1000
                            ElseIf InputBox203.TextBox.Text > 0.21 And InputBox203.TextBox.Text <= 0.36 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.36 And InputBox203.TextBox.Text <= 0.67 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.67 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 250
                            End If
                    End Select
                    ' The result is coefficient · 0.001 · turns². Example: selection 0 with
                    ' InputBox203 0.3 picks 100, and 50 turns give 100·0.001·2500 = 250 before
                    ' rescaling. A coefficient of 0 makes the result 0.
                    VysledekL = PokusLcylin * 0.001 * InputBox201.TextBox.Text ^ 2

                    ' Rescaling and unit suffix handling match the other tabs, with the output
                    ' going to InputBox204.
                    Dim Prev As Double
                    Dim DotVlev As Byte = 0

                    Dim ZakJed As Byte = 4
                    Dim ZJedInv As String = "u"
                    Prev = VysledekL
                    PrevJednotek(Prev, ZJedInv, DotVlev, ZakJed)
                    InputBox204.Vysledek.Text = Format(Prev, Desetiny)

                    If ZJedInv = 0 Then
                        InputBox204.Jednotka.Text = "pH"
                    ElseIf ZJedInv = 1 Then
                        InputBox204.Jednotka.Text = "nH"
                    ElseIf ZJedInv = 2 Then
                        InputBox204.Jednotka.Text = "μH"
                    ElseIf ZJedInv = 3 Then
                        InputBox204.Jednotka.Text = "mH"
                    Else
                        InputBox204.Jednotka.Text = "H"
                    End If
                Else
                    If InputBox201.ErrorProvider.GetError(InputBox201.TextBox) <> "" Or InputBox203.ErrorProvider.GetError(InputBox203.TextBox) <> "" Then
                        MessageBox.Show(Translate(lang & "Info02", "Oprav všechny chyby") & ".", Translate(lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If InputBox201.TextBox.Text = String.Empty Or InputBox203.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    ' The entered inductance is scaled to one unit as on the other tabs.
                    Select Case InputBox201.JednotkaCombo.SelectedIndex
                        Case 0
                            Lcylin_solen(0) = InputBox201.TextBox.Text
                        Case 1
                            Lcylin_solen(0) = InputBox201.TextBox.Text * 1000
                    End Select

                    ' This table must stay identical to the one in the forward branch, or the two
                    ' directions stop being inverses of each other.
                    Dim PokusLcylin As Double
                    Select Case InputBox202.PopisVyber.SelectedIndex
                        Case 0
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 1500
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.19 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.19 And InputBox203.TextBox.Text <= 0.35 Then
                                PokusLcylin = 100
                            ElseIf InputBox203.TextBox.Text > 0.35 And InputBox203.TextBox.Text <= 0.7 Then
                                PokusLcylin = 63
                            ElseIf InputBox203.TextBox.Text > 0.7 And InputBox203.TextBox.Text <= 2.0 Then
                                PokusLcylin = 40
                            End If
                        Case 1
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 2000
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.18 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.18 And InputBox203.TextBox.Text <= 0.32 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.32 And InputBox203.TextBox.Text <= 0.64 Then
                                PokusLcylin = 100
                            ElseIf InputBox203.TextBox.Text > 0.64 And InputBox203.TextBox.Text <= 2.0 Then
                                PokusLcylin = 63
                            End If
                        Case 2
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 2500
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.1 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.1 And InputBox203.TextBox.Text <= 0.2 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.2 And InputBox203.TextBox.Text <= 0.34 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.34 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 100
                            End If
                        Case 3
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 3200
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.13 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.13 And InputBox203.TextBox.Text <= 0.2 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.2 And InputBox203.TextBox.Text <= 0.4 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.4 And InputBox203.TextBox.Text <= 0.8 Then
                                PokusLcylin = 160
                            ElseIf InputBox203.TextBox.Text > 0.8 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 100
                            End If
                        Case 4
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 4200
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.1 Then
                                PokusLcylin = 1000
                            ElseIf InputBox203.TextBox.Text > 0.1 And InputBox203.TextBox.Text <= 0.15 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.15 And InputBox203.TextBox.Text <= 0.24 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.24 And InputBox203.TextBox.Text <= 0.42 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 0.42 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 160
                            End If
                        Case 5
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 5000
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.2 Then
                                PokusLcylin = 1000
                            ElseIf InputBox203.TextBox.Text > 0.2 And InputBox203.TextBox.Text <= 0.35 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.35 And InputBox203.TextBox.Text <= 0.63 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.63 And InputBox203.TextBox.Text <= 1.22 Then
                                PokusLcylin = 250
                            ElseIf InputBox203.TextBox.Text > 1.22 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 160
                            End If
                        Case 6
                            If InputBox203.TextBox.Text = 0 Then
                                PokusLcylin = 8000
                            ElseIf InputBox203.TextBox.Text > 0 And InputBox203.TextBox.Text <= 0.1 Then
                                PokusLcylin = 1600
                            ElseIf InputBox203.TextBox.Text > 0.1 And InputBox203.TextBox.Text <= 0.21 Then
                                PokusLcylin = 1000
                            ElseIf InputBox203.TextBox.Text > 0.21 And InputBox203.TextBox.Text <= 0.36 Then
                                PokusLcylin = 630
                            ElseIf InputBox203.TextBox.Text > 0.36 And InputBox203.TextBox.Text <= 0.67 Then
                                PokusLcylin = 400
                            ElseIf InputBox203.TextBox.Text > 0.67 And InputBox203.TextBox.Text <= 2 Then
                                PokusLcylin = 250
                            End If
                    End Select
                    ' A coefficient of 0 would divide by zero in the next step, so it is reported
                    ' through StandardChyba instead.
                    If PokusLcylin = 0 Then
                        StandardChyba()
                        Exit Sub
                    End If
                    ' This inverts the forward formula, with the factor 1000 cancelling the 0.001
                    ' there. Example: 250 with coefficient 100 gives √(250000/100) = 50 turns,
                    ' matching the forward example.
                    VysledekL = Math.Sqrt(Lcylin_solen(0) * 1000 / PokusLcylin)

                    ' Only the turn count is output, with no unit rescaling.
                    InputBox204.Vysledek.Text = Math.Round(VysledekL, 0)
                End If

            Catch ex As Exception
                ' This tab never sets the wait cursor, so there is nothing to reset here.
                StandardChyba()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Vnější průměr izolovaného vodiče v mm podle holého průměru a typu izolace na zvolené záložce:
    ''' nastaví IzolVodic1 (TabPage1) nebo IzolVodic101 (TabPage2), 0 když vodič v tabulce není.
    ''' </summary>
    Private Sub Vodic_izolace()
        'holý průměr; lak; lak+hedvábí; 2x hedvábí; bavlna; 2x bavlna (0 = nevyrábí se)
        Dim Vodice(,) As Double = { _
            {0.05, 0.065, 0.1, 0.13, 0, 0}, _
            {0.06, 0.075, 0.11, 0.14, 0, 0}, _
            {0.07, 0.085, 0.12, 0.15, 0, 0}, _
            {0.08, 0.095, 0.13, 0.16, 0, 0}, _
            {0.09, 0.105, 0.14, 0.17, 0, 0}, _
            {0.1, 0.12, 0.16, 0.18, 0, 0}, _
            {0.12, 0.14, 0.18, 0.2, 0, 0}, _
            {0.15, 0.17, 0.21, 0.23, 0, 0}, _
            {0.18, 0.205, 0.245, 0.26, 0, 0}, _
            {0.2, 0.225, 0.265, 0.28, 0.3, 0}, _
            {0.22, 0.245, 0.285, 0.3, 0.32, 0}, _
            {0.25, 0.28, 0.32, 0.33, 0.35, 0.45}, _
            {0.28, 0.31, 0.35, 0.36, 0.38, 0.48}, _
            {0.3, 0.335, 0.375, 0.38, 0.4, 0.5}, _
            {0.35, 0.385, 0.425, 0.43, 0.45, 0.55}, _
            {0.4, 0.44, 0.48, 0.48, 0.5, 0.6}, _
            {0.45, 0.49, 0.53, 0.53, 0.55, 0.65}, _
            {0.5, 0.545, 0.585, 0.58, 0.6, 0.7}, _
            {0.55, 0.6, 0.64, 0.63, 0.65, 0.75}, _
            {0.6, 0.65, 0.69, 0.68, 0.72, 0.82}, _
            {0.65, 0.7, 0.74, 0.73, 0.77, 0.87}, _
            {0.7, 0.75, 0.79, 0.78, 0.82, 0.92}, _
            {0.75, 0.805, 0.845, 0.83, 0.87, 0.97}, _
            {0.8, 0.855, 0.895, 0.88, 0.92, 1.02}, _
            {0.85, 0.905, 0.945, 0.93, 0.97, 1.07}, _
            {0.9, 0.96, 1, 0.98, 1.02, 1.12}, _
            {0.95, 1.01, 1.05, 1.03, 1.07, 1.17}, _
            {1, 1.07, 1.11, 1.08, 1.14, 1.26}, _
            {1.1, 1.17, 1.21, 1.18, 1.24, 1.36}, _
            {1.2, 1.27, 1.31, 1.28, 1.34, 1.46}, _
            {1.3, 1.37, 1.41, 1.38, 1.44, 1.56}, _
            {1.4, 1.47, 1.51, 1.48, 1.54, 1.66}, _
            {1.5, 1.58, 1.62, 1.58, 1.64, 1.76}, _
            {1.6, 1.68, 1.72, 1.68, 1.76, 1.9}, _
            {1.8, 1.88, 1.92, 1.88, 1.96, 2.1}, _
            {2, 2.08, 2.12, 2.08, 2.16, 2.3}}
        ' Vysledek starts at 0 and stays 0 when no row matches, which the callers treat as an
        ' unknown wire.
        Dim Prumer As Double, Izolace As Integer, Vysledek As Double
        ' The selected tab decides which diameter field and which insulation selector are read, so
        ' the caller must have set the matching PrumerVodice field first.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Prumer = PrumerVodice1
            Izolace = InputBox3.PopisVyber.SelectedIndex
        Else
            Prumer = PrumerVodice101
            Izolace = InputBox103.PopisVyber.SelectedIndex
        End If
        ' Rows are scanned in order and the first bare diameter within 0.0001 of Prumer wins; the
        ' tolerance absorbs small floating-point differences left by the text conversion.
        For i As Integer = 0 To Vodice.GetUpperBound(0)
            ' Selector indexes outside 0 to 4, such as -1 when nothing is selected, never match,
            ' so the result stays 0.
            If Math.Abs(Vodice(i, 0) - Prumer) < 0.0001 And Izolace >= 0 And Izolace <= 4 Then
                ' The column is Izolace + 1, which skips the bare-diameter column. Example: Prumer
                ' 0.25 with index 4 gives 0.45, while Prumer 0.2 with index 4 hits a 0 entry and
                ' triggers the caller's warning.
                Vysledek = Vodice(i, Izolace + 1)
                Exit For
            End If
        Next
        ' The result goes to the field of the same tab the inputs came from, and Vypocet reads it
        ' straight after the call.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            IzolVodic1 = Vysledek
        Else
            IzolVodic101 = Vysledek
        End If
    End Sub

End Class
