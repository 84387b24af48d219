Partial Public Class Zapojeni_Rozsahy
    Inherits Form

    ''' <summary>
    ''' Computes the extra resistors that widen a meter's range and writes each value and its power
    ''' into result boxes. The selected tab chooses the task. TabPage1 combines the ListView2 ranges
    ''' with the meter resistance in InputBox2 to get parallel sections. The other tab combines the
    ''' ListView102 ranges with the meter current in InputBox102 to get series resistors. Each
    ''' branch validates its inputs, scales them by the unit combos, checks every range against the
    ''' base, and then fills one resistance and power box pair per range.
    ''' </summary>
    Sub Vypocet()
        ' Translation keys are this prefix plus a message name. The Global prefix supplies the
        ' shared error caption and texts, and the form prefix below is used only for Err02.
        Dim JazykGlobal As String = Language & "/Global/"
        Dim JazykForm As String = Language & "/Zapojeni_Rozsahy/"

        ' The branch is chosen by the tab's Name string. Renaming TabPage1 in the designer would
        ' send every run to the voltage-meter branch.
        If TabControl1.SelectedTab.Name = "TabPage1" Then

            ' A pending ErrorProvider message on either input stops the run with a dialog. This
            ' test comes before the empty-text test, so a flagged field is reported rather than
            ' skipped silently.
            If (InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "") Or (InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "") Then
                ' A period is appended after Translate returns, so a translated text that already
                ' ends in one is shown with two.
                MessageBox.Show(Translate(JazykGlobal & "Info02", "Oprav všechny chyby") & ".", Translate(JazykGlobal & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaving here, before the Try, keeps every result box exactly as the previous run
                ' left it.
                Exit Sub
            End If

            ' Empty inputs or an empty range list end the run without a message, and the earlier
            ' results stay on screen.
            If (InputBox1.TextBox.Text = String.Empty) Or (InputBox2.TextBox.Text = String.Empty) Then Exit Sub
            ' ListView1's count also sets the bound of the range-check loop below, so an empty
            ' ListView1 would leave nothing to check.
            If (ListView1.Items.Count = 0) Then Exit Sub

            ' CDbl throws on text that is not a number in the current culture. Such failures
            ' inside this block go to StandardChyba instead of reaching the caller.
            Try
                ' Chain mode uses slots 0 to 9. Independent mode uses slots 0 up to the item
                ' count, so fifteen or more items make Vypocet(i + 1) run past slot 14, and the
                ' run ends in the Catch after earlier boxes were already written.
                Dim Vypocet(14) As Double 'Hodnoty
                ' Slot 0 is the base range used only by the range check, slot 1 is the same base
                ' used by the formulas, and slot 2 is the meter resistance.
                Dim VypSoucasti(2) As Double 'Hodnoty součástí
                ' Chain mode stores the ratio of item k in slot k + 1, so slots 1 to 5 cover items
                ' 0 to 4 and slot 0 is never written.
                Dim Koeficienty(5) As Double 'Dočasné
                ' This is the meter resistance plus the whole chain. It is set only in chain mode
                ' and is shared by every section formula of the chosen Case.
                Dim Celkova As Double 'Celková hodnota

                If (ListView1.Items.Count = 0) Then Exit Sub
                ' Napln(1) runs before any ListView2 text is read below.
                Napln(1)

                ' The base range is scaled by the unit selection. Index 0 divides by 1,000,000,
                ' index 1 by 1,000, and index 2 uses the value as typed, so 250 with index 1
                ' becomes 0.25. Any other index leaves 0.
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    ' A unit index outside 0 to 2 leaves the base at 0. That passes the range
                    ' check for any positive range, and K = range / 0 becomes Infinity, so every
                    ' shunt and power comes out as 0 instead of raising an error.
                    Case 0
                        ' For example, 250 with index 0 becomes 0.00025.
                        VypSoucasti(0) = CDbl(InputBox1.TextBox.Text) / 1000000
                    Case 1
                        VypSoucasti(0) = CDbl(InputBox1.TextBox.Text) / 1000
                    Case 2
                        ' The typed text is used as is, but CDbl still throws if it does not
                        ' parse, and the Catch then takes over.
                        VypSoucasti(0) = CDbl(InputBox1.TextBox.Text)
                End Select

                ' Every new range must exceed the base range. That keeps each ratio K = range /
                ' base above 1, so the K − 1 divisors below stay positive. ListView2 text is
                ' compared without any scaling, so it must already be in the same unit as the
                ' scaled base.
                For i As Integer = 0 To ListView1.Items.Count - 1
                    ' The loop bound comes from ListView1 but the values come from ListView2. If
                    ' ListView2 holds fewer items, the lookup throws and the Catch handles it.
                    ' Equality also fails this test, because K = 1 would make the K − 1 divisor
                    ' zero.
                    If (VypSoucasti(0) >= CDbl(ListView2.Items(i).Text)) Then
                        ' This message uses a Warning icon rather than the Error icon used for
                        ' flagged inputs, and its text key comes from the form prefix.
                        MessageBox.Show(Translate(JazykForm & "Err02", "Všechny nové rozsahy musí být větší než základní rozsah") & ".", Translate(JazykGlobal & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' The first range that fails stops the whole run. Later items are not
                        ' checked and no result box is written.
                        Exit Sub
                    End If
                Next

                ' VypSoucasti(1) is the base value that all formulas divide by. It is scaled
                ' exactly as VypSoucasti(0) was for the range check.
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0
                        ' The same unit index is applied again, so 250 with index 1 gives 0.25
                        ' here too, which matches the value just checked.
                        VypSoucasti(1) = CDbl(InputBox1.TextBox.Text) / 1000000
                    Case 1
                        VypSoucasti(1) = CDbl(InputBox1.TextBox.Text) / 1000
                    Case 2
                        VypSoucasti(1) = CDbl(InputBox1.TextBox.Text)
                End Select

                ' Meter resistance, used as the numerator of every shunt formula. Index 0 divides
                ' by 1,000 and index 1 takes the value as typed. Any other index leaves 0, which
                ' makes every shunt 0.
                Select Case InputBox2.JednotkaCombo.SelectedIndex
                    Case 0
                        ' For example, 47 with index 0 becomes 0.047 and with index 1 stays 47.
                        VypSoucasti(2) = CDbl(InputBox2.TextBox.Text) / 1000
                    Case 1
                        VypSoucasti(2) = CDbl(InputBox2.TextBox.Text)
                End Select


                ' Checked means each new range gets its own shunt across the meter. Otherwise the
                ' shunts form one tapped chain, handled by the Select below.
                If (RadioButton1.Checked = True) Then
                    ' Each pass uses Rs = Rm / (K − 1) with K = range / base, and power Rs ·
                    ' (range − base)², where range − base is the shunt's share of the full-scale
                    ' current. Example: base 0.001, Rm = 100 and range 0.01 give K = 10, Rs ≈
                    ' 11.111 and power ≈ 11.111 · 0.000081 ≈ 0.0009. This loop counts ListView2
                    ' items, unlike the check above, which counts ListView1.
                    For i As Integer = 0 To ListView2.Items.Count - 1
                        'Vzorec
                        Vypocet(i) = VypSoucasti(2) / ((CDbl(ListView2.Items(i).Text) / VypSoucasti(1)) - 1)
                        ' Power is stored in Vypocet(i + 1). The next pass overwrites that slot
                        ' with its own resistance, so the power must be read and shown within this
                        ' same pass.
                        Vypocet(i + 1) = Vypocet(i) * ((CDbl(ListView2.Items(i).Text) - VypSoucasti(1)) ^ 2)
                        'Převod jednotek
                        Dim R As Double = 0.0, rUnit As String = String.Empty, MinR As Byte = 3, MaxR As Byte = 6, MinV As Byte = 3, MaxV As Byte = 4
                        ' The bounds 3 and 6 for resistance and 3 and 4 for power are handed to
                        ' PrevJednotek with the value and its code variable. The number written to
                        ' Vysledek and the code tested for the label are both read after that
                        ' call.
                        Dim PU As Double = 0.0, PrefixU As String = String.Empty
                        'R
                        R = Vypocet(i)
                        ' rUnit is a String compared with the numbers 3, 4 and 5. This relies on
                        ' Visual Basic's implicit conversion and does not compile under Option
                        ' Strict On. Code 3 is labelled mΩ, 4 Ω, 5 kΩ, and any other code MΩ.
                        PrevJednotek(R, rUnit, MinR, MaxR)
                        ' Item i fills box 4 + 2i with its resistance and box 5 + 2i with its
                        ' power. The final Else takes every index from 4 up, so five items fill
                        ' InputBox4 through InputBox13.
                        If (i = 0) Then 'R4
                            ' Every result in both tabs is formatted with the same Desetiny
                            ' pattern.
                            InputBox4.Vysledek.Text = Format(R, Desetiny)
                            ' The label depends on the code alone. Whatever R holds after
                            ' PrevJednotek is what gets displayed, so the number and the label
                            ' must agree through that call.
                            If (rUnit = 3) Then
                                InputBox4.Jednotka.Text = "mΩ"
                            ElseIf (rUnit = 4) Then
                                InputBox4.Jednotka.Text = "Ω"
                            ElseIf (rUnit = 5) Then
                                ' The kilo label is written with a capital K here and in every
                                ' other resistance branch of this method.
                                InputBox4.Jednotka.Text = "KΩ"
                            Else
                                InputBox4.Jednotka.Text = "MΩ"
                            End If
                        ElseIf (i = 1) Then 'R6
                            ' Item 1 gets the second pair, InputBox6 for resistance and InputBox7
                            ' for power.
                            InputBox6.Vysledek.Text = Format(R, Desetiny)
                            If (rUnit = 3) Then
                                InputBox6.Jednotka.Text = "mΩ"
                            ElseIf (rUnit = 4) Then
                                InputBox6.Jednotka.Text = "Ω"
                            ElseIf (rUnit = 5) Then
                                InputBox6.Jednotka.Text = "KΩ"
                            Else
                                InputBox6.Jednotka.Text = "MΩ"
                            End If
                        ElseIf (i = 2) Then 'R8
                            ' Item 2 gets InputBox8 and InputBox9.
                            InputBox8.Vysledek.Text = Format(R, Desetiny)
                            If (rUnit = 3) Then
                                InputBox8.Jednotka.Text = "mΩ"
                            ElseIf (rUnit = 4) Then
                                InputBox8.Jednotka.Text = "Ω"
                            ElseIf (rUnit = 5) Then
                                InputBox8.Jednotka.Text = "KΩ"
                            Else
                                InputBox8.Jednotka.Text = "MΩ"
                            End If
                        ElseIf (i = 3) Then 'R10
                            ' Item 3 gets InputBox10 and InputBox11.
                            InputBox10.Vysledek.Text = Format(R, Desetiny)
                            If (rUnit = 3) Then
                                InputBox10.Jednotka.Text = "mΩ"
                            ElseIf (rUnit = 4) Then
                                InputBox10.Jednotka.Text = "Ω"
                            ElseIf (rUnit = 5) Then
                                InputBox10.Jednotka.Text = "KΩ"
                            Else
                                InputBox10.Jednotka.Text = "MΩ"
                            End If
                        Else 'R12
                            ' With more than five items, every later pass also lands here and
                            ' overwrites InputBox12 and InputBox13, so only the last item's values
                            ' stay visible.
                            InputBox12.Vysledek.Text = Format(R, Desetiny)
                            If (rUnit = 3) Then
                                InputBox12.Jednotka.Text = "mΩ"
                            ElseIf (rUnit = 4) Then
                                InputBox12.Jednotka.Text = "Ω"
                            ElseIf (rUnit = 5) Then
                                InputBox12.Jednotka.Text = "KΩ"
                            Else
                                InputBox12.Jednotka.Text = "MΩ"
                            End If
                        End If

                        'Výkon (E)
                        PU = Vypocet(i + 1)
                        ' For power, code 3 is labelled mW and every other code W.
                        PrevJednotek(PU, PrefixU, MinV, MaxV)
                        ' This uses the same index test as the resistance branch, so each power
                        ' box sits right after the resistance box of the same item.
                        If (i = 0) Then 'R4
                            InputBox5.Vysledek.Text = Format(PU, Desetiny)
                            ' PrefixU is a String compared with the number 3, which relies on the
                            ' same implicit conversion as rUnit.
                            If (PrefixU = 3) Then
                                InputBox5.Jednotka.Text = "mW"
                            Else
                                InputBox5.Jednotka.Text = "W"
                            End If
                        ElseIf (i = 1) Then 'R6
                            ' Item 1's power goes to InputBox7.
                            InputBox7.Vysledek.Text = Format(PU, Desetiny)
                            If (PrefixU = 3) Then
                                InputBox7.Jednotka.Text = "mW"
                            Else
                                InputBox7.Jednotka.Text = "W"
                            End If
                        ElseIf (i = 2) Then 'R8
                            ' Item 2's power goes to InputBox9.
                            InputBox9.Vysledek.Text = Format(PU, Desetiny)
                            If (PrefixU = 3) Then
                                InputBox9.Jednotka.Text = "mW"
                            Else
                                InputBox9.Jednotka.Text = "W"
                            End If
                        ElseIf (i = 3) Then 'R10
                            ' Item 3's power goes to InputBox11.
                            InputBox11.Vysledek.Text = Format(PU, Desetiny)
                            If (PrefixU = 3) Then
                                InputBox11.Jednotka.Text = "mW"
                            Else
                                InputBox11.Jednotka.Text = "W"
                            End If
                        Else 'R12
                            ' As with resistance, any item from index 4 up writes here, and the
                            ' last one wins.
                            InputBox13.Vysledek.Text = Format(PU, Desetiny)
                            If (PrefixU = 3) Then
                                InputBox13.Jednotka.Text = "mW"
                            Else
                                InputBox13.Jednotka.Text = "W"
                            End If
                        End If

                    Next
                Else
                    ' Chained shunt: one resistor chain across the meter with a tap per range. The
                    ' Case is the item count minus one, so 1 to 5 items are handled. Any other
                    ' count matches no Case and writes no result.
                    Select Case ListView2.Items.Count - 1
                        ' With one new range the chain is a single shunt, so the independent-shunt
                        ' formulas apply unchanged.
                        Case 0 '2 Rozsahy
                            'pro 0
                            Vypocet(0) = VypSoucasti(2) / ((CDbl(ListView2.Items(0).Text) / VypSoucasti(1)) - 1)
                            ' With a single item the slot reuse of the independent loop does not
                            ' matter, so Vypocet(0) is the shunt and Vypocet(1) its power, read in
                            ' that order below.
                            Vypocet(1) = Vypocet(0) * ((CDbl(ListView2.Items(0).Text) - VypSoucasti(1)) ^ 2)

                            'R
                            Dim R4 As Double = Vypocet(0), R4Unit As String = String.Empty
                            ' The literals 3 and 6 are the same resistance bounds that independent
                            ' mode passes through MinR and MaxR.
                            PrevJednotek(R4, R4Unit, 3, 6)
                            ' With one item, both modes use the same formulas and fill InputBox4
                            ' and InputBox5, so switching the radio button does not change the
                            ' output.
                            InputBox4.Vysledek.Text = Format(R4, Desetiny)
                            If (R4Unit = 3) Then
                                InputBox4.Jednotka.Text = "mΩ"
                            ElseIf (R4Unit = 4) Then
                                InputBox4.Jednotka.Text = "Ω"
                            ElseIf (R4Unit = 5) Then
                                InputBox4.Jednotka.Text = "KΩ"
                            Else
                                InputBox4.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU4 As Double = Vypocet(1), PU4Unit As String = String.Empty
                            ' The power bounds 3 and 4 match those of independent mode.
                            PrevJednotek(PU4, PU4Unit, 3, 4)
                            InputBox5.Vysledek.Text = Format(PU4, Desetiny)
                            If (PU4Unit = 3) Then
                                InputBox5.Jednotka.Text = "mW"
                            Else
                                InputBox5.Jednotka.Text = "W"
                            End If

                        ' Two new ranges. K1 and K2 are range / base for item 0 and item 1.
                        ' Celkova = Rm/(K1 − 1) + Rm is the meter plus the whole chain, and a tap
                        ' for ratio K sits at Celkova / K from the common end. Example: base
                        ' 0.001, Rm = 100, ranges 0.01 and 0.1 give K1 = 10, K2 = 100, Celkova ≈
                        ' 111.11, and sections ≈ 1.1111 (R6) and 10.0 (R4).
                        Case 1 '3 Rozsahy
                            'Výpočet koeficientů
                            Koeficienty(1) = CDbl(ListView2.Items(0).Text) / VypSoucasti(1)
                            ' K2 exceeds K1 only when item 1 is the larger range, because both
                            ' share the same base. Only K1 enters the chain total below, and
                            ' higher ratios only decide where the taps sit.
                            Koeficienty(2) = CDbl(ListView2.Items(1).Text) / VypSoucasti(1)

                            'Celková hodnota
                            Celkova = (VypSoucasti(2) / (Koeficienty(1) - 1)) + VypSoucasti(2)

                            'Výpočet jednotlivých hodnot
                            Vypocet(0) = Celkova / Koeficienty(2) 'R6
                            ' Celkova / K1 equals Rm/(K1 − 1), the whole chain, because Celkova =
                            ' Rm·K1/(K1 − 1). Item 0 must therefore be the lowest range, with
                            ' later items higher. Out of order, Celkova / K2 exceeds Celkova / K1
                            ' and this section comes out negative.
                            Vypocet(1) = (Celkova / Koeficienty(1)) - Vypocet(0) 'R4
                            ' Each section's power uses the full current of its own range less the
                            ' base current. In the example that is 1.1111 · (0.1 − 0.001)² ≈
                            ' 0.0109 for R6 and 10 · (0.01 − 0.001)² = 0.00081 for R4.
                            Vypocet(2) = Vypocet(0) * ((CDbl(ListView2.Items(1).Text) - VypSoucasti(1)) ^ 2) 'R6
                            ' Slots 2 and 3 hold the powers in the same order as slots 0 and 1
                            ' hold the sections, highest range first.
                            Vypocet(3) = Vypocet(1) * ((CDbl(ListView2.Items(0).Text) - VypSoucasti(1)) ^ 2) 'R4

                            'R
                            'pro 0
                            Dim R6 As Double = Vypocet(0), R6Unit As String = String.Empty
                            ' Conversion works on the local R6, so whatever PrevJednotek does to
                            ' it leaves Vypocet(0) unchanged.
                            PrevJednotek(R6, R6Unit, 3, 6)
                            ' Boxes are filled starting from the highest-range section, so
                            ' InputBox4 and InputBox5 get the section for the last item. This is
                            ' the reverse of the independent mode, where they belong to item 0.
                            InputBox4.Vysledek.Text = Format(R6, Desetiny)
                            If (R6Unit = 3) Then
                                InputBox4.Jednotka.Text = "mΩ"
                            ElseIf (R6Unit = 4) Then
                                InputBox4.Jednotka.Text = "Ω"
                            ElseIf (R6Unit = 5) Then
                                InputBox4.Jednotka.Text = "KΩ"
                            Else
                                InputBox4.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU6 As Double = Vypocet(2), PU6Unit As String = String.Empty
                            ' Vypocet(2) is the power of the highest-range section, so it is shown
                            ' next to that section in InputBox5.
                            PrevJednotek(PU6, PU6Unit, 3, 4)
                            InputBox5.Vysledek.Text = Format(PU6, Desetiny)
                            If (PU6Unit = 3) Then
                                InputBox5.Jednotka.Text = "mW"
                            Else
                                InputBox5.Jednotka.Text = "W"
                            End If

                            'pro Index 1
                            Dim R4 As Double = Vypocet(1), R4Unit As String = String.Empty
                            ' The local names follow the section labels, not the boxes. The R4
                            ' section, which belongs to item 0, lands in InputBox6.
                            PrevJednotek(R4, R4Unit, 3, 6)
                            InputBox6.Vysledek.Text = Format(R4, Desetiny)
                            If (R4Unit = 3) Then
                                InputBox6.Jednotka.Text = "mΩ"
                            ElseIf (R4Unit = 4) Then
                                InputBox6.Jednotka.Text = "Ω"
                            ElseIf (R4Unit = 5) Then
                                InputBox6.Jednotka.Text = "KΩ"
                            Else
                                InputBox6.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU4 As Double = Vypocet(3), PU4Unit As String = String.Empty
                            ' In the two-range example this power is 10 · 0.000081 = 0.00081,
                            ' shown in InputBox7.
                            PrevJednotek(PU4, PU4Unit, 3, 4)
                            InputBox7.Vysledek.Text = Format(PU4, Desetiny)
                            If (PU4Unit = 3) Then
                                InputBox7.Jednotka.Text = "mW"
                            Else
                                InputBox7.Jednotka.Text = "W"
                            End If

                        ' Three new ranges in the same scheme. Each section is Celkova / K for its
                        ' tap minus all sections already assigned to higher ranges. The sections
                        ' are therefore computed from the highest range down, and each line relies
                        ' on the ones above it.
                        Case 2 '4 Rozsahy
                            'Výpočet koeficientů
                            Koeficienty(1) = CDbl(ListView2.Items(0).Text) / VypSoucasti(1)
                            ' Items must rise in value here as in the two-range case, or one of
                            ' the subtractions below turns negative.
                            Koeficienty(2) = CDbl(ListView2.Items(1).Text) / VypSoucasti(1)
                            Koeficienty(3) = CDbl(ListView2.Items(2).Text) / VypSoucasti(1)

                            'Celková hodnota
                            Celkova = (VypSoucasti(2) / (Koeficienty(1) - 1)) + VypSoucasti(2)

                            'Výpočet jednotlivých hodnot
                            Vypocet(0) = Celkova / Koeficienty(3) 'R8
                            ' Example with base 0.001, Rm = 100 and ranges 0.01, 0.1 and 1: K =
                            ' 10, 100 and 1000, Celkova ≈ 111.11, R8 ≈ 0.1111, and R6 ≈ 1.1111 −
                            ' 0.1111 = 1.0.
                            Vypocet(1) = (Celkova / Koeficienty(2)) - Vypocet(0) 'R6
                            ' Subtracting both higher sections makes the three sum to Celkova /
                            ' K1. In the example R4 ≈ 11.111 − 0.1111 − 1.0 = 10.0.
                            Vypocet(2) = (Celkova / Koeficienty(1)) - Vypocet(0) - Vypocet(1) 'R4
                            ' Powers go into slots 3 to 5 in the same top-down order. In the
                            ' example R8 gives 0.1111 · (1 − 0.001)² ≈ 0.111.
                            Vypocet(3) = Vypocet(0) * ((CDbl(ListView2.Items(2).Text) - VypSoucasti(1)) ^ 2) 'R8
                            ' In the example this is 1.0 · (0.1 − 0.001)² = 0.009801.
                            Vypocet(4) = Vypocet(1) * ((CDbl(ListView2.Items(1).Text) - VypSoucasti(1)) ^ 2) 'R6
                            ' In the example this is 10 · (0.01 − 0.001)² = 0.00081.
                            Vypocet(5) = Vypocet(2) * ((CDbl(ListView2.Items(0).Text) - VypSoucasti(1)) ^ 2) 'R4

                            'R
                            'pro 0
                            Dim R8 As Double = Vypocet(0), R8Unit As String = String.Empty
                            ' The highest-range section again fills the first pair, InputBox4 and
                            ' InputBox5.
                            PrevJednotek(R8, R8Unit, 3, 6)
                            InputBox4.Vysledek.Text = Format(R8, Desetiny)
                            If (R8Unit = 3) Then
                                InputBox4.Jednotka.Text = "mΩ"
                            ElseIf (R8Unit = 4) Then
                                InputBox4.Jednotka.Text = "Ω"
                            ElseIf (R8Unit = 5) Then
                                InputBox4.Jednotka.Text = "KΩ"
                            Else
                                InputBox4.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU8 As Double = Vypocet(3), PU8Unit As String = String.Empty
                            ' This section's power goes into the box right after its resistance.
                            PrevJednotek(PU8, PU8Unit, 3, 4)
                            InputBox5.Vysledek.Text = Format(PU8, Desetiny)
                            If (PU8Unit = 3) Then
                                InputBox5.Jednotka.Text = "mW"
                            Else
                                InputBox5.Jednotka.Text = "W"
                            End If

                            'pro Index 1
                            Dim R6 As Double = Vypocet(1), R6Unit As String = String.Empty
                            ' The middle section, tapped for item 1, fills InputBox6 and
                            ' InputBox7.
                            PrevJednotek(R6, R6Unit, 3, 6)
                            InputBox6.Vysledek.Text = Format(R6, Desetiny)
                            If (R6Unit = 3) Then
                                InputBox6.Jednotka.Text = "mΩ"
                            ElseIf (R6Unit = 4) Then
                                InputBox6.Jednotka.Text = "Ω"
                            ElseIf (R6Unit = 5) Then
                                InputBox6.Jednotka.Text = "KΩ"
                            Else
                                InputBox6.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU6 As Double = Vypocet(4), PU6Unit As String = String.Empty
                            PrevJednotek(PU6, PU6Unit, 3, 4)
                            InputBox7.Vysledek.Text = Format(PU6, Desetiny)
                            If (PU6Unit = 3) Then
                                InputBox7.Jednotka.Text = "mW"
                            Else
                                InputBox7.Jednotka.Text = "W"
                            End If

                            'pro Index 2
                            Dim R4 As Double = Vypocet(2), R4Unit As String = String.Empty
                            ' The lowest-range section, belonging to item 0, ends in InputBox8 and
                            ' InputBox9, the last pair written for three ranges.
                            PrevJednotek(R4, R4Unit, 3, 6)
                            InputBox8.Vysledek.Text = Format(R4, Desetiny)
                            If (R4Unit = 3) Then
                                InputBox8.Jednotka.Text = "mΩ"
                            ElseIf (R4Unit = 4) Then
                                InputBox8.Jednotka.Text = "Ω"
                            ElseIf (R4Unit = 5) Then
                                InputBox8.Jednotka.Text = "KΩ"
                            Else
                                InputBox8.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU4 As Double = Vypocet(5), PU4Unit As String = String.Empty
                            PrevJednotek(PU4, PU4Unit, 3, 4)
                            InputBox9.Vysledek.Text = Format(PU4, Desetiny)
                            If (PU4Unit = 3) Then
                                InputBox9.Jednotka.Text = "mW"
                            Else
                                InputBox9.Jednotka.Text = "W"
                            End If

                        ' Four new ranges in the same chain scheme, with sections for K4 down to
                        ' K1.
                        Case 3
                            'Výpočet koeficientů
                            Koeficienty(1) = CDbl(ListView2.Items(0).Text) / VypSoucasti(1)
                            ' Ratios for items 1 to 3 follow the same pattern, and only K1 feeds
                            ' Celkova.
                            Koeficienty(2) = CDbl(ListView2.Items(1).Text) / VypSoucasti(1)
                            Koeficienty(3) = CDbl(ListView2.Items(2).Text) / VypSoucasti(1)
                            Koeficienty(4) = CDbl(ListView2.Items(3).Text) / VypSoucasti(1)

                            'Celková hodnota
                            Celkova = (VypSoucasti(2) / (Koeficienty(1) - 1)) + VypSoucasti(2)

                            'Výpočet jednotlivých hodnot
                            Vypocet(0) = Celkova / Koeficienty(4) 'R10
                            ' Example extended with a fourth range of 10: K = 10, 100, 1000 and
                            ' 10000, Celkova ≈ 111.11, R10 ≈ 0.01111, and R8 ≈ 0.1111 − 0.01111 =
                            ' 0.1.
                            Vypocet(1) = (Celkova / Koeficienty(3)) - Vypocet(0) 'R8
                            ' In the example R6 ≈ 1.1111 − 0.01111 − 0.1 = 1.0.
                            Vypocet(2) = (Celkova / Koeficienty(2)) - Vypocet(0) - Vypocet(1) 'R6
                            ' In the example R4 ≈ 11.111 − 1.1111 = 10.0, and the four sections
                            ' sum to Celkova / K1 ≈ 11.111.
                            Vypocet(3) = (Celkova / Koeficienty(1)) - Vypocet(0) - Vypocet(1) - Vypocet(2) 'R4
                            ' Power slots 4 to 7 follow sections 0 to 3, reading items 3 down to 0
                            ' so each section meets its own range's current. In the example R10
                            ' gives 0.01111 · (10 − 0.001)² ≈ 1.111.
                            Vypocet(4) = Vypocet(0) * ((CDbl(ListView2.Items(3).Text) - VypSoucasti(1)) ^ 2) 'R10
                            Vypocet(5) = Vypocet(1) * ((CDbl(ListView2.Items(2).Text) - VypSoucasti(1)) ^ 2) 'R8
                            Vypocet(6) = Vypocet(2) * ((CDbl(ListView2.Items(1).Text) - VypSoucasti(1)) ^ 2) 'R6
                            Vypocet(7) = Vypocet(3) * ((CDbl(ListView2.Items(0).Text) - VypSoucasti(1)) ^ 2) 'R4

                            'R
                            'pro 0
                            Dim R10 As Double = Vypocet(0), R10Unit As String = String.Empty
                            ' The boxes again go top-down. InputBox4 gets the R10 section, and the
                            ' R4 section reaches InputBox10 and InputBox11.
                            PrevJednotek(R10, R10Unit, 3, 6)
                            InputBox4.Vysledek.Text = Format(R10, Desetiny)
                            If (R10Unit = 3) Then
                                InputBox4.Jednotka.Text = "mΩ"
                            ElseIf (R10Unit = 4) Then
                                InputBox4.Jednotka.Text = "Ω"
                            ElseIf (R10Unit = 5) Then
                                InputBox4.Jednotka.Text = "KΩ"
                            Else
                                InputBox4.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU10 As Double = Vypocet(4), PU10Unit As String = String.Empty
                            PrevJednotek(PU10, PU10Unit, 3, 4)
                            InputBox5.Vysledek.Text = Format(PU10, Desetiny)
                            If (PU10Unit = 3) Then
                                InputBox5.Jednotka.Text = "mW"
                            Else
                                InputBox5.Jednotka.Text = "W"
                            End If

                            'pro Index 1
                            Dim R8 As Double = Vypocet(1), R8Unit As String = String.Empty
                            ' The second-highest section, tapped for item 2, fills InputBox6 and
                            ' InputBox7.
                            PrevJednotek(R8, R8Unit, 3, 6)
                            InputBox6.Vysledek.Text = Format(R8, Desetiny)
                            If (R8Unit = 3) Then
                                InputBox6.Jednotka.Text = "mΩ"
                            ElseIf (R8Unit = 4) Then
                                InputBox6.Jednotka.Text = "Ω"
                            ElseIf (R8Unit = 5) Then
                                InputBox6.Jednotka.Text = "KΩ"
                            Else
                                InputBox6.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU8 As Double = Vypocet(5), PU8Unit As String = String.Empty
                            PrevJednotek(PU8, PU8Unit, 3, 4)
                            InputBox7.Vysledek.Text = Format(PU8, Desetiny)
                            If (PU8Unit = 3) Then
                                InputBox7.Jednotka.Text = "mW"
                            Else
                                InputBox7.Jednotka.Text = "W"
                            End If

                            'pro Index 2
                            Dim R6 As Double = Vypocet(2), R6Unit As String = String.Empty
                            ' Item 1's section goes to InputBox8 and InputBox9.
                            PrevJednotek(R6, R6Unit, 3, 6)
                            InputBox8.Vysledek.Text = Format(R6, Desetiny)
                            If (R6Unit = 3) Then
                                InputBox8.Jednotka.Text = "mΩ"
                            ElseIf (R6Unit = 4) Then
                                InputBox8.Jednotka.Text = "Ω"
                            ElseIf (R6Unit = 5) Then
                                InputBox8.Jednotka.Text = "KΩ"
                            Else
                                InputBox8.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU6 As Double = Vypocet(6), PU6Unit As String = String.Empty
                            PrevJednotek(PU6, PU6Unit, 3, 4)
                            InputBox9.Vysledek.Text = Format(PU6, Desetiny)
                            If (PU6Unit = 3) Then
                                InputBox9.Jednotka.Text = "mW"
                            Else
                                InputBox9.Jednotka.Text = "W"
                            End If

                            'pro Index 3
                            Dim R4 As Double = Vypocet(3), R4Unit As String = String.Empty
                            ' The lowest-range section, belonging to item 0, is last in the chain
                            ' and in the boxes.
                            PrevJednotek(R4, R4Unit, 3, 6)
                            InputBox10.Vysledek.Text = Format(R4, Desetiny)
                            If (R4Unit = 3) Then
                                InputBox10.Jednotka.Text = "mΩ"
                            ElseIf (R4Unit = 4) Then
                                InputBox10.Jednotka.Text = "Ω"
                            ElseIf (R4Unit = 5) Then
                                InputBox10.Jednotka.Text = "KΩ"
                            Else
                                InputBox10.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU4 As Double = Vypocet(7), PU4Unit As String = String.Empty
                            ' InputBox11 is the last power box written for four ranges. InputBox12
                            ' and InputBox13 are not touched by this Case.
                            PrevJednotek(PU4, PU4Unit, 3, 4)
                            InputBox11.Vysledek.Text = Format(PU4, Desetiny)
                            If (PU4Unit = 3) Then
                                InputBox11.Jednotka.Text = "mW"
                            Else
                                InputBox11.Jednotka.Text = "W"
                            End If

                        ' Five new ranges, the largest count handled in chain mode.
                        Case 4 '6 Rozsahy
                            'Výpočet koeficientů
                            Koeficienty(1) = CDbl(ListView2.Items(0).Text) / VypSoucasti(1)
                            ' Slot 5 holds the highest ratio, from item 4, and it sets the
                            ' smallest section.
                            Koeficienty(2) = CDbl(ListView2.Items(1).Text) / VypSoucasti(1)
                            Koeficienty(3) = CDbl(ListView2.Items(2).Text) / VypSoucasti(1)
                            Koeficienty(4) = CDbl(ListView2.Items(3).Text) / VypSoucasti(1)
                            Koeficienty(5) = CDbl(ListView2.Items(4).Text) / VypSoucasti(1)

                            'Celková hodnota
                            Celkova = (VypSoucasti(2) / (Koeficienty(1) - 1)) + VypSoucasti(2)

                            'Výpočet jednotlivých hodnot
                            Vypocet(0) = Celkova / Koeficienty(5) 'R12
                            ' Example extended with a fifth range of 100: K5 = 100000, R12 ≈
                            ' 0.001111, and R10 ≈ 0.011111 − 0.001111 = 0.01.
                            Vypocet(1) = (Celkova / Koeficienty(4)) - Vypocet(0) 'R10
                            ' In the example R8 ≈ 0.11111 − 0.011111 = 0.1.
                            Vypocet(2) = (Celkova / Koeficienty(3)) - Vypocet(0) - Vypocet(1) 'R8
                            ' In the example R6 ≈ 1.1111 − 0.11111 = 1.0, and R4 below is again
                            ' 10.0.
                            Vypocet(3) = (Celkova / Koeficienty(2)) - Vypocet(0) - Vypocet(1) - Vypocet(2) 'R6
                            ' The five sections add up to Celkova / K1 = Rm/(K1 − 1), which is the
                            ' full chain for the lowest range.
                            Vypocet(4) = (Celkova / Koeficienty(1)) - Vypocet(0) - Vypocet(1) - Vypocet(2) - Vypocet(3) 'R4
                            ' Power slots 5 to 9 pair with sections 0 to 4 and read items 4 down
                            ' to 0. In the example R12 gives 0.001111 · (100 − 0.001)² ≈ 11.11.
                            Vypocet(5) = Vypocet(0) * ((CDbl(ListView2.Items(4).Text) - VypSoucasti(1)) ^ 2) 'R12
                            Vypocet(6) = Vypocet(1) * ((CDbl(ListView2.Items(3).Text) - VypSoucasti(1)) ^ 2) 'R10
                            Vypocet(7) = Vypocet(2) * ((CDbl(ListView2.Items(2).Text) - VypSoucasti(1)) ^ 2) 'R8
                            Vypocet(8) = Vypocet(3) * ((CDbl(ListView2.Items(1).Text) - VypSoucasti(1)) ^ 2) 'R6
                            ' The lowest section's power is 0.00081 in the example, the same as in
                            ' every smaller Case built on the same first range.
                            Vypocet(9) = Vypocet(4) * ((CDbl(ListView2.Items(0).Text) - VypSoucasti(1)) ^ 2) 'R4

                            'R
                            'pro 0
                            Dim R12 As Double = Vypocet(0), R12Unit As String = String.Empty
                            ' InputBox4 and InputBox5 get the R12 section, and each lower section
                            ' moves two boxes further on.
                            PrevJednotek(R12, R12Unit, 3, 6)
                            InputBox4.Vysledek.Text = Format(R12, Desetiny)
                            If (R12Unit = 3) Then
                                InputBox4.Jednotka.Text = "mΩ"
                            ElseIf (R12Unit = 4) Then
                                InputBox4.Jednotka.Text = "Ω"
                            ElseIf (R12Unit = 5) Then
                                InputBox4.Jednotka.Text = "KΩ"
                            Else
                                InputBox4.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU12 As Double = Vypocet(5), PU12Unit As String = String.Empty
                            PrevJednotek(PU12, PU12Unit, 3, 4)
                            InputBox5.Vysledek.Text = Format(PU12, Desetiny)
                            If (PU12Unit = 3) Then
                                InputBox5.Jednotka.Text = "mW"
                            Else
                                InputBox5.Jednotka.Text = "W"
                            End If

                            'pro Index 1
                            Dim R10 As Double = Vypocet(1), R10Unit As String = String.Empty
                            ' The R10 section goes to InputBox6 and InputBox7.
                            PrevJednotek(R10, R10Unit, 3, 6)
                            InputBox6.Vysledek.Text = Format(R10, Desetiny)
                            If (R10Unit = 3) Then
                                InputBox6.Jednotka.Text = "mΩ"
                            ElseIf (R10Unit = 4) Then
                                InputBox6.Jednotka.Text = "Ω"
                            ElseIf (R10Unit = 5) Then
                                InputBox6.Jednotka.Text = "KΩ"
                            Else
                                InputBox6.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU10 As Double = Vypocet(6), PU10Unit As String = String.Empty
                            PrevJednotek(PU10, PU10Unit, 3, 4)
                            InputBox7.Vysledek.Text = Format(PU10, Desetiny)
                            If (PU10Unit = 3) Then
                                InputBox7.Jednotka.Text = "mW"
                            Else
                                InputBox7.Jednotka.Text = "W"
                            End If

                            'pro Index 2
                            Dim R8 As Double = Vypocet(2), R8Unit As String = String.Empty
                            ' The R8 section goes to InputBox8 and InputBox9.
                            PrevJednotek(R8, R8Unit, 3, 6)
                            InputBox8.Vysledek.Text = Format(R8, Desetiny)
                            If (R8Unit = 3) Then
                                InputBox8.Jednotka.Text = "mΩ"
                            ElseIf (R8Unit = 4) Then
                                InputBox8.Jednotka.Text = "Ω"
                            ElseIf (R8Unit = 5) Then
                                InputBox8.Jednotka.Text = "KΩ"
                            Else
                                InputBox8.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU8 As Double = Vypocet(7), PU8Unit As String = String.Empty
                            PrevJednotek(PU8, PU8Unit, 3, 4)
                            InputBox9.Vysledek.Text = Format(PU8, Desetiny)
                            If (PU8Unit = 3) Then
                                InputBox9.Jednotka.Text = "mW"
                            Else
                                InputBox9.Jednotka.Text = "W"
                            End If

                            'pro Index 3
                            Dim R6 As Double = Vypocet(3), R6Unit As String = String.Empty
                            ' The R6 section goes to InputBox10 and InputBox11.
                            PrevJednotek(R6, R6Unit, 3, 6)
                            InputBox10.Vysledek.Text = Format(R6, Desetiny)
                            If (R6Unit = 3) Then
                                InputBox10.Jednotka.Text = "mΩ"
                            ElseIf (R6Unit = 4) Then
                                InputBox10.Jednotka.Text = "Ω"
                            ElseIf (R6Unit = 5) Then
                                InputBox10.Jednotka.Text = "KΩ"
                            Else
                                InputBox10.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU6 As Double = Vypocet(8), PU6Unit As String = String.Empty
                            PrevJednotek(PU6, PU6Unit, 3, 4)
                            InputBox11.Vysledek.Text = Format(PU6, Desetiny)
                            If (PU6Unit = 3) Then
                                InputBox11.Jednotka.Text = "mW"
                            Else
                                InputBox11.Jednotka.Text = "W"
                            End If

                            'pro Index 4
                            Dim R4 As Double = Vypocet(4), R4Unit As String = String.Empty
                            ' The R4 section, belonging to item 0, takes the last pair, InputBox12
                            ' and InputBox13.
                            PrevJednotek(R4, R4Unit, 3, 6)
                            InputBox12.Vysledek.Text = Format(R4, Desetiny)
                            If (R4Unit = 3) Then
                                InputBox12.Jednotka.Text = "mΩ"
                            ElseIf (R4Unit = 4) Then
                                InputBox12.Jednotka.Text = "Ω"
                            ElseIf (R4Unit = 5) Then
                                InputBox12.Jednotka.Text = "KΩ"
                            Else
                                InputBox12.Jednotka.Text = "MΩ"
                            End If

                            'Výkon (E)
                            Dim PU4 As Double = Vypocet(9), PU4Unit As String = String.Empty
                            PrevJednotek(PU4, PU4Unit, 3, 4)
                            InputBox13.Vysledek.Text = Format(PU4, Desetiny)
                            If (PU4Unit = 3) Then
                                InputBox13.Jednotka.Text = "mW"
                            Else
                                InputBox13.Jednotka.Text = "W"
                            End If

                    End Select
                End If

            Catch ex As Exception
                ' Reached by any exception in the block above, such as CDbl rejecting list text.
                ' Result boxes after the failing point are not written on that run.
                StandardChyba()
            End Try
        Else

            ' Voltage-meter tab, validated in the same order as the current tab but against
            ' InputBox101, InputBox102 and ListView101.
            If (InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "") Or (InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> "") Then
                ' This is the same dialog as on the current tab. Both ErrorProvider lookups run,
                ' because Or evaluates both sides.
                MessageBox.Show(Translate(JazykGlobal & "Info02", "Oprav všechny chyby") & ".", Translate(JazykGlobal & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exiting here, outside the Try, leaves the InputBox104 to InputBox113 results as
                ' they were.
                Exit Sub
            End If

            If (InputBox101.TextBox.Text = String.Empty) Or (InputBox102.TextBox.Text = String.Empty) Then Exit Sub
            ' ListView101 only supplies the count for the range check, and the values come from
            ' ListView102.
            If (ListView101.Items.Count = 0) Then Exit Sub

            ' Failures inside this block, such as CDbl rejecting text or a lookup past the end of
            ' ListView102, go to StandardChyba.
            Try
                ' Holds the ratio at 0 and the meter resistance at 1, then resistor and power
                ' pairs at 2–3, 4–5 and so on up to 10–11 for five ranges.
                Dim Vypocet(15) As Double 'Hodnoty
                ' Slot 0 is the base for the range check, slot 1 the same base for the formulas,
                ' and slot 2 the meter current.
                Dim VypSoucasti(2) As Double 'Hodnoty součástí

                If (ListView101.Items.Count = 0) Then Exit Sub
                ' Napln(2) runs before any ListView102 text is read below.
                Napln(2)

                ' The three unit factors are the same as for InputBox1 on the other tab. An index
                ' outside 0 to 2 leaves the base at 0, so n = range / 0 is Infinity and Rm = 0,
                ' which makes Rm·(n − 1) come out as NaN.
                Select Case InputBox101.JednotkaCombo.SelectedIndex
                    Case 0
                        VypSoucasti(0) = CDbl(InputBox101.TextBox.Text) / 1000000
                    Case 1
                        VypSoucasti(0) = CDbl(InputBox101.TextBox.Text) / 1000
                    Case 2
                        VypSoucasti(0) = CDbl(InputBox101.TextBox.Text)
                End Select

                ' Same rule as the current tab: every range must exceed the base. This keeps every
                ' n above 1, so the first resistor is positive.
                For i As Integer = 0 To ListView101.Items.Count - 1
                    ' The loop bound comes from ListView101 while the values come from
                    ' ListView102, so a shorter ListView102 throws here and ends in the Catch.
                    ' Equality also fails, because n = 1 would give a first resistor of zero.
                    If (VypSoucasti(0) >= CDbl(ListView102.Items(i).Text)) Then
                        ' This uses the same warning text and icon as the current tab.
                        MessageBox.Show(Translate(JazykForm & "Err02", "Všechny nové rozsahy musí být větší než základní rozsah") & ".", Translate(JazykGlobal & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                Next

                ' CByte throws OverflowException above 255 items, and the Catch below handles it.
                ' A count of 0 or above 5 matches no branch and writes no result.
                Dim rozsahu As Byte = CByte(ListView102.Items.Count)

                ' The base is scaled again with the same index, so this equals VypSoucasti(0).
                Select Case InputBox101.JednotkaCombo.SelectedIndex
                    Case 0
                        VypSoucasti(1) = CDbl(InputBox101.TextBox.Text) / 1000000
                    Case 1
                        VypSoucasti(1) = CDbl(InputBox101.TextBox.Text) / 1000
                    Case 2
                        VypSoucasti(1) = CDbl(InputBox101.TextBox.Text)
                End Select

                ' This is the meter current. Index 0 divides by 1,000,000 and index 1 by 1,000.
                ' Any other index leaves 0, and the later Double division then gives Infinity or
                ' NaN instead of an exception.
                Select Case InputBox102.JednotkaCombo.SelectedIndex
                    ' For example, 500 with index 0 becomes 0.0005, and with index 1 it becomes
                    ' 0.5.
                    Case 0
                        VypSoucasti(2) = CDbl(InputBox102.TextBox.Text) / 1000000
                    Case 1
                        VypSoucasti(2) = CDbl(InputBox102.TextBox.Text) / 1000
                End Select


                ' Series resistors for a voltage meter. Rm = base / meter current. For a range U
                ' with n = U / base, the first resistor is Rm·(n − 1), and its power is Ig²·R
                ' because the full-scale meter current flows through every series resistor. Each
                ' further resistor is Rm·(n − 1) for its own range minus all earlier resistors, so
                ' the chain up to that tap totals what the range needs. Items must therefore rise
                ' in value, or a resistor comes out negative. Example: base 0.1, Ig = 0.001, Rm =
                ' 100, ranges 1 and 10 give R0 = 900 with power 0.0009 and R1 = 100·99 − 900 =
                ' 9000 with power 0.009. The check is 900 + 9000 + 100 = 10000 = 10 / 0.001.
                If (rozsahu = 1) Then
                    'Index 0
                    Vypocet(0) = CDbl(ListView102.Items(0).Text) / VypSoucasti(1)
                    'Index 1
                    Vypocet(1) = VypSoucasti(1) / VypSoucasti(2)
                    'Index 2
                    Vypocet(2) = Vypocet(1) * (Vypocet(0) - 1)
                    'Index 3
                    Vypocet(3) = (VypSoucasti(2) ^ 2) * Vypocet(2)

                    'R0
                    Dim R2 As Double = Vypocet(2), R2Unit As String = String.Empty
                    ' For one range only the first resistor exists. Its resistance goes to
                    ' InputBox104 and its power to InputBox105.
                    PrevJednotek(R2, R2Unit, 3, 6)
                    ' Resistor k goes to InputBox(104 + 2k) and its power to InputBox(105 + 2k).
                    InputBox104.Vysledek.Text = Format(R2, Desetiny)
                    If (R2Unit = 3) Then
                        InputBox104.Jednotka.Text = "mΩ"
                    ElseIf (R2Unit = 4) Then
                        InputBox104.Jednotka.Text = "Ω"
                    ElseIf (R2Unit = 5) Then
                        InputBox104.Jednotka.Text = "KΩ"
                    Else
                        InputBox104.Jednotka.Text = "MΩ"
                    End If

                    'E0
                    Dim P3 As Double = Vypocet(3), P3Unit As String = String.Empty
                    ' Power uses the same 3 and 4 bounds as on the current tab.
                    PrevJednotek(P3, P3Unit, 3, 4)
                    InputBox105.Vysledek.Text = Format(P3, Desetiny)
                    If (P3Unit = 3) Then
                        InputBox105.Jednotka.Text = "mW"
                    Else
                        InputBox105.Jednotka.Text = "W"
                    End If
                ElseIf (rozsahu = 2) Then
                    'Index 0
                    Vypocet(0) = CDbl(ListView102.Items(0).Text) / VypSoucasti(1)
                    'Index 1
                    Vypocet(1) = VypSoucasti(1) / VypSoucasti(2)
                    'Index 2
                    Vypocet(2) = Vypocet(1) * (Vypocet(0) - 1)
                    'Index 3
                    Vypocet(3) = (VypSoucasti(2) ^ 2) * Vypocet(2)
                    'Index 4
                    Vypocet(4) = (Vypocet(1) * ((CDbl(ListView102.Items(1).Text) / VypSoucasti(1)) - 1)) - Vypocet(2)
                    'Index 5
                    Vypocet(5) = (VypSoucasti(2) ^ 2) * Vypocet(4)

                    'R0
                    Dim R2 As Double = Vypocet(2), R2Unit As String = String.Empty
                    ' The one-range lines are repeated unchanged, so R0 and E0 match that branch.
                    ' Only Vypocet(4) and Vypocet(5) are new, and n2 is computed inline rather
                    ' than stored.
                    PrevJednotek(R2, R2Unit, 3, 6)
                    InputBox104.Vysledek.Text = Format(R2, Desetiny)
                    If (R2Unit = 3) Then
                        InputBox104.Jednotka.Text = "mΩ"
                    ElseIf (R2Unit = 4) Then
                        InputBox104.Jednotka.Text = "Ω"
                    ElseIf (R2Unit = 5) Then
                        InputBox104.Jednotka.Text = "KΩ"
                    Else
                        InputBox104.Jednotka.Text = "MΩ"
                    End If

                    'E0
                    Dim P3 As Double = Vypocet(3), P3Unit As String = String.Empty
                    PrevJednotek(P3, P3Unit, 3, 4)
                    InputBox105.Vysledek.Text = Format(P3, Desetiny)
                    If (P3Unit = 3) Then
                        InputBox105.Jednotka.Text = "mW"
                    Else
                        InputBox105.Jednotka.Text = "W"
                    End If

                    'R1
                    Dim R4 As Double = Vypocet(4), R4Unit As String = String.Empty
                    ' The second resistor starts where the first ends, so InputBox106 shows only
                    ' the added part, not the chain total.
                    PrevJednotek(R4, R4Unit, 3, 6)
                    InputBox106.Vysledek.Text = Format(R4, Desetiny)
                    If (R4Unit = 3) Then
                        InputBox106.Jednotka.Text = "mΩ"
                    ElseIf (R4Unit = 4) Then
                        InputBox106.Jednotka.Text = "Ω"
                    ElseIf (R4Unit = 5) Then
                        InputBox106.Jednotka.Text = "KΩ"
                    Else
                        InputBox106.Jednotka.Text = "MΩ"
                    End If

                    'E1
                    Dim P5 As Double = Vypocet(5), P5Unit As String = String.Empty
                    PrevJednotek(P5, P5Unit, 3, 4)
                    ' InputBox107 is the last box written for two ranges.
                    InputBox107.Vysledek.Text = Format(P5, Desetiny)
                    If (P5Unit = 3) Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If
                ElseIf (rozsahu = 3) Then
                    'Index 0
                    Vypocet(0) = CDbl(ListView102.Items(0).Text) / VypSoucasti(1)
                    'Index 1
                    Vypocet(1) = VypSoucasti(1) / VypSoucasti(2)
                    'Index 2
                    Vypocet(2) = Vypocet(1) * (Vypocet(0) - 1)
                    'Index 3
                    Vypocet(3) = (VypSoucasti(2) ^ 2) * Vypocet(2)
                    'Index 4
                    Vypocet(4) = (Vypocet(1) * ((CDbl(ListView102.Items(1).Text) / VypSoucasti(1)) - 1)) - Vypocet(2)
                    'Index 5
                    Vypocet(5) = (VypSoucasti(2) ^ 2) * Vypocet(4)
                    'Index 6
                    Vypocet(6) = (Vypocet(1) * ((CDbl(ListView102.Items(2).Text) / VypSoucasti(1)) - 1)) - Vypocet(2) - Vypocet(4)
                    'Index 7
                    Vypocet(7) = (VypSoucasti(2) ^ 2) * Vypocet(6)

                    'R0
                    Dim R2 As Double = Vypocet(2), R2Unit As String = String.Empty
                    ' Example extended with a third range of 100: n3 = 1000, and Vypocet(6) = 100
                    ' · 999 − 900 − 9000 = 90000 with power 0.001² · 90000 = 0.09.
                    PrevJednotek(R2, R2Unit, 3, 6)
                    InputBox104.Vysledek.Text = Format(R2, Desetiny)
                    If (R2Unit = 3) Then
                        InputBox104.Jednotka.Text = "mΩ"
                    ElseIf (R2Unit = 4) Then
                        InputBox104.Jednotka.Text = "Ω"
                    ElseIf (R2Unit = 5) Then
                        InputBox104.Jednotka.Text = "KΩ"
                    Else
                        InputBox104.Jednotka.Text = "MΩ"
                    End If

                    'E0
                    Dim P3 As Double = Vypocet(3), P3Unit As String = String.Empty
                    PrevJednotek(P3, P3Unit, 3, 4)
                    InputBox105.Vysledek.Text = Format(P3, Desetiny)
                    If (P3Unit = 3) Then
                        InputBox105.Jednotka.Text = "mW"
                    Else
                        InputBox105.Jednotka.Text = "W"
                    End If

                    'R1
                    Dim R4 As Double = Vypocet(4), R4Unit As String = String.Empty
                    PrevJednotek(R4, R4Unit, 3, 6)
                    InputBox106.Vysledek.Text = Format(R4, Desetiny)
                    If (R4Unit = 3) Then
                        InputBox106.Jednotka.Text = "mΩ"
                    ElseIf (R4Unit = 4) Then
                        InputBox106.Jednotka.Text = "Ω"
                    ElseIf (R4Unit = 5) Then
                        InputBox106.Jednotka.Text = "KΩ"
                    Else
                        InputBox106.Jednotka.Text = "MΩ"
                    End If

                    'E1
                    Dim P5 As Double = Vypocet(5), P5Unit As String = String.Empty
                    PrevJednotek(P5, P5Unit, 3, 4)
                    InputBox107.Vysledek.Text = Format(P5, Desetiny)
                    If (P5Unit = 3) Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If

                    'R2
                    Dim R6 As Double = Vypocet(6), R6Unit As String = String.Empty
                    ' The third resistor goes to InputBox108 and its power to InputBox109.
                    PrevJednotek(R6, R6Unit, 3, 6)
                    InputBox108.Vysledek.Text = Format(R6, Desetiny)
                    If (R6Unit = 3) Then
                        InputBox108.Jednotka.Text = "mΩ"
                    ElseIf (R6Unit = 4) Then
                        InputBox108.Jednotka.Text = "Ω"
                    ElseIf (R6Unit = 5) Then
                        InputBox108.Jednotka.Text = "KΩ"
                    Else
                        InputBox108.Jednotka.Text = "MΩ"
                    End If

                    'E2
                    Dim P7 As Double = Vypocet(7), P7Unit As String = String.Empty
                    PrevJednotek(P7, P7Unit, 3, 4)
                    InputBox109.Vysledek.Text = Format(P7, Desetiny)
                    If (P7Unit = 3) Then
                        InputBox109.Jednotka.Text = "mW"
                    Else
                        InputBox109.Jednotka.Text = "W"
                    End If
                ElseIf (rozsahu = 4) Then
                    'Index 0
                    Vypocet(0) = CDbl(ListView102.Items(0).Text) / VypSoucasti(1)
                    'Index 1
                    Vypocet(1) = VypSoucasti(1) / VypSoucasti(2)
                    'Index 2
                    Vypocet(2) = Vypocet(1) * (Vypocet(0) - 1)
                    'Index 3
                    Vypocet(3) = (VypSoucasti(2) ^ 2) * Vypocet(2)
                    'Index 4
                    Vypocet(4) = (Vypocet(1) * ((CDbl(ListView102.Items(1).Text) / VypSoucasti(1)) - 1)) - Vypocet(2)
                    'Index 5
                    Vypocet(5) = (VypSoucasti(2) ^ 2) * Vypocet(4)
                    'Index 6
                    Vypocet(6) = (Vypocet(1) * ((CDbl(ListView102.Items(2).Text) / VypSoucasti(1)) - 1)) - Vypocet(2) - Vypocet(4)
                    'Index 7
                    Vypocet(7) = (VypSoucasti(2) ^ 2) * Vypocet(6)
                    'Index 8
                    Vypocet(8) = (Vypocet(1) * ((CDbl(ListView102.Items(3).Text) / VypSoucasti(1)) - 1)) - Vypocet(2) - Vypocet(4) - Vypocet(6)
                    'Index 9
                    Vypocet(9) = (VypSoucasti(2) ^ 2) * Vypocet(8)

                    'R0
                    Dim R2 As Double = Vypocet(2), R2Unit As String = String.Empty
                    ' Example extended with a fourth range of 1000: n4 = 10000, and Vypocet(8) =
                    ' 999900 − 99900 = 900000 with power 0.9.
                    PrevJednotek(R2, R2Unit, 3, 6)
                    InputBox104.Vysledek.Text = Format(R2, Desetiny)
                    If (R2Unit = 3) Then
                        InputBox104.Jednotka.Text = "mΩ"
                    ElseIf (R2Unit = 4) Then
                        InputBox104.Jednotka.Text = "Ω"
                    ElseIf (R2Unit = 5) Then
                        InputBox104.Jednotka.Text = "KΩ"
                    Else
                        InputBox104.Jednotka.Text = "MΩ"
                    End If

                    'E0
                    Dim P3 As Double = Vypocet(3), P3Unit As String = String.Empty
                    PrevJednotek(P3, P3Unit, 3, 4)
                    InputBox105.Vysledek.Text = Format(P3, Desetiny)
                    If (P3Unit = 3) Then
                        InputBox105.Jednotka.Text = "mW"
                    Else
                        InputBox105.Jednotka.Text = "W"
                    End If

                    'R1
                    Dim R4 As Double = Vypocet(4), R4Unit As String = String.Empty
                    PrevJednotek(R4, R4Unit, 3, 6)
                    InputBox106.Vysledek.Text = Format(R4, Desetiny)
                    If (R4Unit = 3) Then
                        InputBox106.Jednotka.Text = "mΩ"
                    ElseIf (R4Unit = 4) Then
                        InputBox106.Jednotka.Text = "Ω"
                    ElseIf (R4Unit = 5) Then
                        InputBox106.Jednotka.Text = "KΩ"
                    Else
                        InputBox106.Jednotka.Text = "MΩ"
                    End If

                    'E1
                    Dim P5 As Double = Vypocet(5), P5Unit As String = String.Empty
                    PrevJednotek(P5, P5Unit, 3, 4)
                    InputBox107.Vysledek.Text = Format(P5, Desetiny)
                    If (P5Unit = 3) Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If

                    'R2
                    Dim R6 As Double = Vypocet(6), R6Unit As String = String.Empty
                    PrevJednotek(R6, R6Unit, 3, 6)
                    InputBox108.Vysledek.Text = Format(R6, Desetiny)
                    If (R6Unit = 3) Then
                        InputBox108.Jednotka.Text = "mΩ"
                    ElseIf (R6Unit = 4) Then
                        InputBox108.Jednotka.Text = "Ω"
                    ElseIf (R6Unit = 5) Then
                        InputBox108.Jednotka.Text = "KΩ"
                    Else
                        InputBox108.Jednotka.Text = "MΩ"
                    End If

                    'E2
                    Dim P7 As Double = Vypocet(7), P7Unit As String = String.Empty
                    PrevJednotek(P7, P7Unit, 3, 4)
                    InputBox109.Vysledek.Text = Format(P7, Desetiny)
                    If (P7Unit = 3) Then
                        InputBox109.Jednotka.Text = "mW"
                    Else
                        InputBox109.Jednotka.Text = "W"
                    End If

                    'R3
                    Dim R8 As Double = Vypocet(8), R8Unit As String = String.Empty
                    ' The fourth resistor goes to InputBox110 and its power to InputBox111.
                    PrevJednotek(R8, R8Unit, 3, 6)
                    InputBox110.Vysledek.Text = Format(R8, Desetiny)
                    If (R8Unit = 3) Then
                        InputBox110.Jednotka.Text = "mΩ"
                    ElseIf (R8Unit = 4) Then
                        InputBox110.Jednotka.Text = "Ω"
                    ElseIf (R8Unit = 5) Then
                        InputBox110.Jednotka.Text = "KΩ"
                    Else
                        InputBox110.Jednotka.Text = "MΩ"
                    End If

                    'E3
                    Dim P9 As Double = Vypocet(9), P9Unit As String = String.Empty
                    PrevJednotek(P9, P9Unit, 3, 4)
                    InputBox111.Vysledek.Text = Format(P9, Desetiny)
                    If (P9Unit = 3) Then
                        InputBox111.Jednotka.Text = "mW"
                    Else
                        InputBox111.Jednotka.Text = "W"
                    End If
                ElseIf (rozsahu = 5) Then
                    'Index 0
                    Vypocet(0) = CDbl(ListView102.Items(0).Text) / VypSoucasti(1)
                    'Index 1
                    Vypocet(1) = VypSoucasti(1) / VypSoucasti(2)
                    'Index 2
                    Vypocet(2) = Vypocet(1) * (Vypocet(0) - 1)
                    'Index 3
                    Vypocet(3) = (VypSoucasti(2) ^ 2) * Vypocet(2)
                    'Index 4
                    Vypocet(4) = (Vypocet(1) * ((CDbl(ListView102.Items(1).Text) / VypSoucasti(1)) - 1)) - Vypocet(2)
                    'Index 5
                    Vypocet(5) = (VypSoucasti(2) ^ 2) * Vypocet(4)
                    'Index 6
                    Vypocet(6) = (Vypocet(1) * ((CDbl(ListView102.Items(2).Text) / VypSoucasti(1)) - 1)) - Vypocet(2) - Vypocet(4)
                    'Index 7
                    Vypocet(7) = (VypSoucasti(2) ^ 2) * Vypocet(6)
                    'Index 8
                    Vypocet(8) = (Vypocet(1) * ((CDbl(ListView102.Items(3).Text) / VypSoucasti(1)) - 1)) - Vypocet(2) - Vypocet(4) - Vypocet(6)
                    'Index 9
                    Vypocet(9) = (VypSoucasti(2) ^ 2) * Vypocet(8)
                    'Index 10
                    Vypocet(10) = (Vypocet(1) * ((CDbl(ListView102.Items(4).Text) / VypSoucasti(1)) - 1)) - Vypocet(2) - Vypocet(4) - Vypocet(6) - Vypocet(8)
                    'Index 11
                    Vypocet(11) = (VypSoucasti(2) ^ 2) * Vypocet(10)

                    'R0
                    Dim R2 As Double = Vypocet(2), R2Unit As String = String.Empty
                    ' Example extended with a fifth range of 10000: n5 = 100000, and Vypocet(10) =
                    ' 9999900 − 999900 = 9000000 with power 9. Together with Rm the chain totals
                    ' 10000000 = 10000 / 0.001.
                    PrevJednotek(R2, R2Unit, 3, 6)
                    InputBox104.Vysledek.Text = Format(R2, Desetiny)
                    If (R2Unit = 3) Then
                        InputBox104.Jednotka.Text = "mΩ"
                    ElseIf (R2Unit = 4) Then
                        InputBox104.Jednotka.Text = "Ω"
                    ElseIf (R2Unit = 5) Then
                        InputBox104.Jednotka.Text = "KΩ"
                    Else
                        InputBox104.Jednotka.Text = "MΩ"
                    End If

                    'E0
                    Dim P3 As Double = Vypocet(3), P3Unit As String = String.Empty
                    PrevJednotek(P3, P3Unit, 3, 4)
                    InputBox105.Vysledek.Text = Format(P3, Desetiny)
                    If (P3Unit = 3) Then
                        InputBox105.Jednotka.Text = "mW"
                    Else
                        InputBox105.Jednotka.Text = "W"
                    End If

                    'R1
                    Dim R4 As Double = Vypocet(4), R4Unit As String = String.Empty
                    PrevJednotek(R4, R4Unit, 3, 6)
                    InputBox106.Vysledek.Text = Format(R4, Desetiny)
                    If (R4Unit = 3) Then
                        InputBox106.Jednotka.Text = "mΩ"
                    ElseIf (R4Unit = 4) Then
                        InputBox106.Jednotka.Text = "Ω"
                    ElseIf (R4Unit = 5) Then
                        InputBox106.Jednotka.Text = "KΩ"
                    Else
                        InputBox106.Jednotka.Text = "MΩ"
                    End If

                    'E1
                    Dim P5 As Double = Vypocet(5), P5Unit As String = String.Empty
                    PrevJednotek(P5, P5Unit, 3, 4)
                    InputBox107.Vysledek.Text = Format(P5, Desetiny)
                    If (P5Unit = 3) Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If

                    'R2
                    Dim R6 As Double = Vypocet(6), R6Unit As String = String.Empty
                    PrevJednotek(R6, R6Unit, 3, 6)
                    InputBox108.Vysledek.Text = Format(R6, Desetiny)
                    If (R6Unit = 3) Then
                        InputBox108.Jednotka.Text = "mΩ"
                    ElseIf (R6Unit = 4) Then
                        InputBox108.Jednotka.Text = "Ω"
                    ElseIf (R6Unit = 5) Then
                        InputBox108.Jednotka.Text = "KΩ"
                    Else
                        InputBox108.Jednotka.Text = "MΩ"
                    End If

                    'E2
                    Dim P7 As Double = Vypocet(7), P7Unit As String = String.Empty
                    PrevJednotek(P7, P7Unit, 3, 4)
                    InputBox109.Vysledek.Text = Format(P7, Desetiny)
                    If (P7Unit = 3) Then
                        InputBox109.Jednotka.Text = "mW"
                    Else
                        InputBox109.Jednotka.Text = "W"
                    End If

                    'R3
                    Dim R8 As Double = Vypocet(8), R8Unit As String = String.Empty
                    PrevJednotek(R8, R8Unit, 3, 6)
                    InputBox110.Vysledek.Text = Format(R8, Desetiny)
                    If (R8Unit = 3) Then
                        InputBox110.Jednotka.Text = "mΩ"
                    ElseIf (R8Unit = 4) Then
                        InputBox110.Jednotka.Text = "Ω"
                    ElseIf (R8Unit = 5) Then
                        InputBox110.Jednotka.Text = "KΩ"
                    Else
                        InputBox110.Jednotka.Text = "MΩ"
                    End If

                    'E3
                    Dim P9 As Double = Vypocet(9), P9Unit As String = String.Empty
                    PrevJednotek(P9, P9Unit, 3, 4)
                    InputBox111.Vysledek.Text = Format(P9, Desetiny)
                    If (P9Unit = 3) Then
                        InputBox111.Jednotka.Text = "mW"
                    Else
                        InputBox111.Jednotka.Text = "W"
                    End If

                    'R4
                    Dim R10 As Double = Vypocet(10), R10Unit As String = String.Empty
                    ' Fifth resistor, the largest set handled. Together with the four earlier ones
                    ' it totals Rm·(n5 − 1).
                    PrevJednotek(R10, R10Unit, 3, 6)
                    ' InputBox112 and InputBox113 are the last pair filled on this tab.
                    InputBox112.Vysledek.Text = Format(R10, Desetiny)
                    If (R10Unit = 3) Then
                        InputBox112.Jednotka.Text = "mΩ"
                    ElseIf (R10Unit = 4) Then
                        InputBox112.Jednotka.Text = "Ω"
                    ElseIf (R10Unit = 5) Then
                        InputBox112.Jednotka.Text = "KΩ"
                    Else
                        InputBox112.Jednotka.Text = "MΩ"
                    End If

                    'E4
                    Dim P11 As Double = Vypocet(11), P11Unit As String = String.Empty
                    PrevJednotek(P11, P11Unit, 3, 4)
                    InputBox113.Vysledek.Text = Format(P11, Desetiny)
                    If (P11Unit = 3) Then
                        InputBox113.Jednotka.Text = "mW"
                    Else
                        InputBox113.Jednotka.Text = "W"
                    End If
                End If

            Catch ex As Exception
                ' Any exception in the block ends here, including the CByte overflow and
                ' out-of-range list lookups. Boxes written before the failing line keep their new
                ' values.
                StandardChyba()
            End Try
        End If
    End Sub
End Class
