' Solves a two-resistor voltage divider for whichever quantity the selected radio button asks for,
' then shows that result with the power dissipated in each resistor. Vypocet first branches on the
' active tab. The first tab works from three inputs (InputBox1–3) for a plain divider. The second
' works from four inputs (InputBox101–104), where the fourth input enters the formulas as an extra
' voltage drop R(0)·R(x) across R1. In every branch the text inputs are scaled by their unit combo
' and combined by one closed-form formula. The result is rejected if not positive, and each shown
' value is passed through PrevJednotek and labelled from the code left in Min_Jednotek. Inputs
' already flagged by their ErrorProvider stop the run with a message, empty inputs stop it
' silently, and any exception inside the arithmetic goes to StandardChyba.
Partial Public Class Zapojeni_Delice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the selected tab's inputs are read. On the first tab results go to InputBox4–6, on the
    ''' second to InputBox105–107, in the order: solved quantity, power in R1, power in R2. No
    ''' output box is cleared beforehand, so every early Exit Sub leaves the previous results on
    ''' screen.
    ''' </summary>
    Public Sub Vypocet()
        ' Translation keys are built from the current Language plus a section, "Global" for shared
        ' messages and "Zapojeni_Delice" for this form's own ones.
        Dim tr = Language & "/Global/"
        Dim t = Language & "/Zapojeni_Delice/"
        ' The tab is chosen by its Name string, so renaming TabPage1 or TabPage2 in the designer
        ' silently disables that branch.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' ErrorProvider.GetError returns an empty string when no error is set on the control,
            ' so any non-empty text means the input was already marked invalid elsewhere.
            If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or _
               InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Or _
               InputBox3.ErrorProvider.GetError(InputBox3.TextBox) <> "" Then
                MessageBox.Show(Translate(tr & "Info02", "Oprav všechny chyby") & "." _
                                , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Checked after the error test, so a flagged field gets a message even if another
            ' field is empty. Empty fields alone just end the call without feedback.
            If InputBox1.TextBox.Text = String.Empty Or _
                InputBox2.TextBox.Text = String.Empty Or _
                InputBox3.TextBox.Text = String.Empty Then Exit Sub


            ' Both arrays are Double with indices 0–2. Vysledky holds the solved quantity, the
            ' power in R1 and the power in R2. R holds the unit-scaled inputs, whose meaning
            ' changes per mode.
            Dim Vysledky(2), R(2) As Double
            ' Text boxes are used directly in arithmetic, relying on implicit string-to-Double
            ' conversion. Non-numeric text throws there and ends in the Catch below.
            Try
                ' Mode 1: output voltage in InputBox1 and both resistors are given, and the input
                ' voltage is solved.
                If RadioButton1.Checked = True Then
                    ' Unit index 0, 1, 2 scales by 1, 1000, 1 000 000. Any other index, including
                    ' -1 for no selection, leaves R(0) at its default 0.
                    Select Case InputBox2.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox2.TextBox.Text
                        Case 1
                            R(0) = InputBox2.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox2.TextBox.Text * 1000000
                    End Select
                    Select Case InputBox3.JednotkaCombo.SelectedIndex
                        Case 0
                            R(1) = InputBox3.TextBox.Text
                        Case 1
                            R(1) = InputBox3.TextBox.Text * 1000
                        Case 2
                            R(1) = InputBox3.TextBox.Text * 1000000
                    End Select
                    ' Uin = Uout / (R2/(R1+R2)). For example, Uout 5, R1 1000, R2 1000 gives 5 /
                    ' 0.5 = 10.
                    Vysledky(0) = InputBox1.TextBox.Text / (R(1) / (R(0) + R(1)))
                    ' A zero or negative result (for example from negative inputs) cannot be a
                    ' real divider, so the user is sent back to the first resistor box.
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0102", "Změň hodnoty rezistorů") & ".", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox2.Focus()
                        Exit Sub
                    End If
                    ' Power in R1 is (Uin−Uout)²/R1 and in R2 is Uout²/R2. With the example above
                    ' this gives 25/1000 = 0.025 for both.
                    Vysledky(1) = ((Vysledky(0) - InputBox1.TextBox.Text) ^ 2) / R(0)
                    Vysledky(2) = (InputBox1.TextBox.Text ^ 2) / R(1)
                    ' Only the value is written here. InputBox4's unit label is left as it stands
                    ' in this mode.
                    InputBox4.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    ' The pair 3 and 4 is the range passed to PrevJednotek. Afterwards a code of 3
                    ' is shown as mW and anything else as W.
                    Dim MinJed As Byte = 3
                    Dim MaxJed As Byte = 4
                    Dim Min_Jednotek As String = String.Empty
                    ' The value is formatted only after this call, so the text shown is whatever
                    ' Vysledky(1) holds once PrevJednotek returns.
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox5.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    ' Min_Jednotek is a String compared with the number 3, so Visual Basic
                    ' converts the string to a number for this comparison.
                    If Min_Jednotek = 3 Then
                        InputBox5.Jednotka.Text = "mW"
                    Else
                        InputBox5.Jednotka.Text = "W"
                    End If

                    ' Reset to the same starting values, so the call for R2's power starts from
                    ' the same range and empty code as the call for R1, whatever the first call
                    ' left in them.
                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox6.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox6.Jednotka.Text = "mW"
                    Else
                        InputBox6.Jednotka.Text = "W"
                    End If

                ElseIf RadioButton2.Checked = True Then

                    ' Mode 2: input voltage in InputBox1 and both resistors are given, and the
                    ' output voltage is solved.
                    Select Case InputBox2.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox2.TextBox.Text
                        Case 1
                            R(0) = InputBox2.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox2.TextBox.Text * 1000000
                    End Select
                    Select Case InputBox3.JednotkaCombo.SelectedIndex
                        Case 0
                            R(1) = InputBox3.TextBox.Text
                        Case 1
                            R(1) = InputBox3.TextBox.Text * 1000
                        Case 2
                            R(1) = InputBox3.TextBox.Text * 1000000
                    End Select
                    ' Uout = R2/(R1+R2) · Uin. For example, Uin 12, R1 2000, R2 1000 gives
                    ' 1000/3000 · 12 = 4.
                    Vysledky(0) = (R(1) / (R(0) + R(1))) * InputBox1.TextBox.Text
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0102", "Změň hodnoty rezistorů") & ".", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox2.Focus()
                        Exit Sub
                    End If

                    ' Powers follow from the solved Uout. With the example, (12−4)²/2000 = 0.032
                    ' and 4²/1000 = 0.016.
                    Vysledky(1) = ((InputBox1.TextBox.Text - Vysledky(0)) ^ 2) / R(0)
                    Vysledky(2) = (Vysledky(0) ^ 2) / R(1)
                    InputBox4.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    Dim MinJed As Byte = 3
                    Dim MaxJed As Byte = 4
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox5.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox5.Jednotka.Text = "mW"
                    Else
                        InputBox5.Jednotka.Text = "W"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox6.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox6.Jednotka.Text = "mW"
                    Else
                        InputBox6.Jednotka.Text = "W"
                    End If

                ElseIf RadioButton3.Checked = True Then
                    ' Mode 3: InputBox1 is the input voltage and InputBox2 is now the wanted
                    ' output voltage, not a resistor. An output above the input cannot come from a
                    ' passive divider.
                    If CDbl(InputBox2.TextBox.Text) > CDbl(InputBox1.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err02", "Výstupní napětí je větší než vstupní napětí") & "." _
                                           , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox1.Focus()
                        Exit Sub
                    ElseIf CDbl(InputBox2.TextBox.Text) = CDbl(InputBox1.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err03", "Výstupní napětí je stejné jako vstupní napětí") & "." _
                               , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox1.Focus()
                        Exit Sub
                    End If
                    ' InputBox3 holds R2 in this mode, which is why the later error names R2 and
                    ' focuses InputBox3.
                    Select Case InputBox3.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox3.TextBox.Text
                        Case 1
                            R(0) = InputBox3.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox3.TextBox.Text * 1000000
                    End Select

                    ' R1 = R2·(Uin−Uout)/Uout. For example, Uin 12, Uout 4, R2 1000 gives 1000·8/4
                    ' = 2000.
                    Vysledky(0) = R(0) * (InputBox1.TextBox.Text - InputBox2.TextBox.Text) / InputBox2.TextBox.Text
                    ' After the voltage checks above, a non-positive result comes from a zero or
                    ' negative R2 or a negative voltage.
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0103", "Změň hodnotu rezistoru") & " R2.", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox3.Focus()
                        Exit Sub
                    End If
                    ' R1's power uses the freshly solved R1. With the example, 8²/2000 = 0.032,
                    ' and R2's power is 4²/1000 = 0.016.
                    Vysledky(1) = ((InputBox1.TextBox.Text - InputBox2.TextBox.Text) ^ 2) / Vysledky(0)
                    Vysledky(2) = (InputBox2.TextBox.Text ^ 2) / R(0)

                    ' Resistance results use range 4 to 6. The returned code 4 is labelled Ω, 5 is
                    ' labelled KΩ, and anything else MΩ.
                    Dim MinJed As Byte = 4
                    Dim MaxJed As Byte = 6
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(0), Min_Jednotek, MinJed, MaxJed)
                    InputBox4.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    If Min_Jednotek = 4 Then
                        InputBox4.Jednotka.Text = "Ω"
                    ElseIf Min_Jednotek = 5 Then
                        InputBox4.Jednotka.Text = "KΩ"
                    Else
                        InputBox4.Jednotka.Text = "MΩ"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox5.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox5.Jednotka.Text = "mW"
                    Else
                        InputBox5.Jednotka.Text = "W"
                    End If
                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox6.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox6.Jednotka.Text = "mW"
                    Else
                        InputBox6.Jednotka.Text = "W"
                    End If
                Else
                    ' Mode 4, reached when none of the first three radio buttons is checked: R2 is
                    ' solved from both voltages and R1, with the same voltage sanity checks as
                    ' mode 3.
                    If CDbl(InputBox2.TextBox.Text) > CDbl(InputBox1.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err02", "Výstupní napětí je větší než vstupní napětí") & "." _
                                           , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox1.Focus()
                        Exit Sub
                    ElseIf CDbl(InputBox2.TextBox.Text) = CDbl(InputBox1.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err03", "Výstupní napětí je stejné jako vstupní napětí") & "." _
                               , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox1.Focus()
                        Exit Sub
                    End If
                    ' InputBox3 holds R1 in this mode, matching the R1 named in the error below.
                    Select Case InputBox3.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox3.TextBox.Text
                        Case 1
                            R(0) = InputBox3.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox3.TextBox.Text * 1000000
                    End Select
                    ' Evaluated left to right as (R1/(Uin−Uout))·Uout, which equals
                    ' R1·Uout/(Uin−Uout). For example, R1 2000, Uin 12, Uout 4 gives 2000/8·4 =
                    ' 1000.
                    Vysledky(0) = R(0) / (InputBox1.TextBox.Text - InputBox2.TextBox.Text) * InputBox2.TextBox.Text
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0103", "Změň hodnotu rezistoru") & " R1.", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox3.Focus()
                        Exit Sub
                    End If
                    ' R1 is the given resistor and R2 the solved one. With the example, 8²/2000 =
                    ' 0.032 and 4²/1000 = 0.016.
                    Vysledky(1) = ((InputBox1.TextBox.Text - InputBox2.TextBox.Text) ^ 2) / R(0)
                    Vysledky(2) = (InputBox2.TextBox.Text ^ 2) / Vysledky(0)


                    Dim MinJed As Byte = 4
                    Dim MaxJed As Byte = 6
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(0), Min_Jednotek, MinJed, MaxJed)
                    InputBox4.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    If Min_Jednotek = 4 Then
                        InputBox4.Jednotka.Text = "Ω"
                    ElseIf Min_Jednotek = 5 Then
                        InputBox4.Jednotka.Text = "KΩ"
                    Else
                        InputBox4.Jednotka.Text = "MΩ"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox5.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox5.Jednotka.Text = "mW"
                    Else
                        InputBox5.Jednotka.Text = "W"
                    End If
                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox6.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox6.Jednotka.Text = "mW"
                    Else
                        InputBox6.Jednotka.Text = "W"
                    End If

                End If
            Catch ex As Exception
                StandardChyba()
            End Try


        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            ' Second tab: same flow as the first, with a fourth input, so all four boxes must be
            ' free of flagged errors.
            If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Or _
              InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> "" Or _
              InputBox103.ErrorProvider.GetError(InputBox103.TextBox) <> "" Or _
              InputBox104.ErrorProvider.GetError(InputBox104.TextBox) <> "" Then

                MessageBox.Show(Translate(tr & "Info02", "Oprav všechny chyby") & "." _
                                , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' As on the first tab, an empty field ends the calculation without a message.
            If InputBox101.TextBox.Text = String.Empty Or _
                InputBox102.TextBox.Text = String.Empty Or _
                InputBox103.TextBox.Text = String.Empty Or _
                InputBox104.TextBox.Text = String.Empty Then Exit Sub


            ' Here R(2) carries the fourth input when both resistors are given. In the modes that
            ' solve a resistor, that input moves to R(1).
            Dim Vysledky(2), R(2) As Double
            Try
                ' Mode 101: output voltage, R1, R2 and the fourth quantity are given, and the
                ' input voltage is solved.
                If RadioButton101.Checked = True Then
                    Select Case InputBox102.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox102.TextBox.Text
                        Case 1
                            R(0) = InputBox102.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox102.TextBox.Text * 1000000
                    End Select
                    Select Case InputBox103.JednotkaCombo.SelectedIndex
                        Case 0
                            R(1) = InputBox103.TextBox.Text
                        Case 1
                            R(1) = InputBox103.TextBox.Text * 1000
                        Case 2
                            R(1) = InputBox103.TextBox.Text * 1000000
                    End Select
                    ' InputBox104 has only two scales in this mode: index 0 multiplies by 0.001
                    ' and index 1 keeps the value. It enters the formula only as R(0)·R(2), a
                    ' voltage drop across R1.
                    Select Case InputBox104.JednotkaCombo.SelectedIndex
                        Case 0
                            R(2) = InputBox104.TextBox.Text * 0.001
                        Case 1
                            R(2) = InputBox104.TextBox.Text
                    End Select

                    ' Uin = Uout·(R1+R2)/R2 + R1·R(2). For example, Uout 5, R1 1000, R2 1000, R(2)
                    ' 0.001 gives 10 + 1 = 11.
                    Vysledky(0) = InputBox101.TextBox.Text * ((R(0) + R(1)) / R(1)) + R(0) * R(2)
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0102", "Změň hodnoty rezistorů") & ".", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox102.Focus()
                        Exit Sub
                    End If
                    ' R1's power is (Uin−Uout)²/R1, so it includes the extra drop. With the
                    ' example, 6²/1000 = 0.036, and R2's power is 5²/1000 = 0.025.
                    Vysledky(1) = ((Vysledky(0) - InputBox101.TextBox.Text) ^ 2) / R(0)
                    Vysledky(2) = (InputBox101.TextBox.Text ^ 2) / R(1)
                    InputBox105.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    Dim MinJed As Byte = 3
                    Dim MaxJed As Byte = 4
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox106.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox106.Jednotka.Text = "mW"
                    Else
                        InputBox106.Jednotka.Text = "W"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox107.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If

                ElseIf RadioButton102.Checked = True Then
                    Select Case InputBox102.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox102.TextBox.Text
                        Case 1
                            R(0) = InputBox102.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox102.TextBox.Text * 1000000
                    End Select
                    Select Case InputBox103.JednotkaCombo.SelectedIndex
                        Case 0
                            R(1) = InputBox103.TextBox.Text
                        Case 1
                            R(1) = InputBox103.TextBox.Text * 1000
                        Case 2
                            R(1) = InputBox103.TextBox.Text * 1000000
                    End Select
                    Select Case InputBox104.JednotkaCombo.SelectedIndex
                        Case 0
                            R(2) = InputBox104.TextBox.Text * 0.001
                        Case 1
                            R(2) = InputBox104.TextBox.Text
                    End Select

                    ' Uout = R2·(Uin − R1·R(2))/(R1+R2). For example, Uin 11, R1 1000, R2 1000,
                    ' R(2) 0.001 gives 1000·10/2000 = 5.
                    Vysledky(0) = (R(1) * (InputBox101.TextBox.Text - R(0) * R(2))) / (R(0) + R(1))
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0102", "Změň hodnoty rezistorů") & ".", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox102.Focus()
                        Exit Sub
                    End If
                    ' With the example, R1 dissipates (11−5)²/1000 = 0.036 and R2 dissipates
                    ' 5²/1000 = 0.025.
                    Vysledky(1) = ((InputBox101.TextBox.Text - Vysledky(0)) ^ 2) / R(0)
                    Vysledky(2) = (Vysledky(0) ^ 2) / R(1)
                    InputBox105.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    Dim MinJed As Byte = 3
                    Dim MaxJed As Byte = 4
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox106.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox106.Jednotka.Text = "mW"
                    Else
                        InputBox106.Jednotka.Text = "W"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox107.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If
                ElseIf RadioButton103.Checked = True Then
                    ' Mode 103: InputBox102 is the output voltage here, checked against the input
                    ' voltage exactly as in mode 3.
                    If CDbl(InputBox102.TextBox.Text) > CDbl(InputBox101.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err02", "Výstupní napětí je větší než vstupní napětí") & "." _
                                           , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox101.Focus()
                        Exit Sub
                    ElseIf CDbl(InputBox102.TextBox.Text) = CDbl(InputBox101.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err03", "Výstupní napětí je stejné jako vstupní napětí") & "." _
                               , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox101.Focus()
                        Exit Sub
                    End If
                    ' InputBox103 holds R2 in this mode, which the error message below names.
                    Select Case InputBox103.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox103.TextBox.Text
                        Case 1
                            R(0) = InputBox103.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox103.TextBox.Text * 1000000
                    End Select
                    ' The fourth quantity goes into R(1) here, with the same two scales as in
                    ' modes 101 and 102.
                    Select Case InputBox104.JednotkaCombo.SelectedIndex
                        Case 0
                            R(1) = InputBox104.TextBox.Text * 0.001
                        Case 1
                            R(1) = InputBox104.TextBox.Text
                    End Select


                    ' R1 = R2·(Uin−Uout)/(Uout + R2·R(1)). The "+" adds numerically because its
                    ' right operand is Double. For example, Uin 11, Uout 5, R2 1000, R(1) 0.001
                    ' gives 1000·6/6 = 1000.
                    Vysledky(0) = R(0) * ((InputBox101.TextBox.Text - InputBox102.TextBox.Text) / (InputBox102.TextBox.Text + R(0) * R(1)))
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0103", "Změň hodnotu rezistoru") & " R2.", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox103.Focus()
                        Exit Sub
                    End If
                    ' With the example, R1 dissipates 6²/1000 = 0.036 and R2 dissipates 5²/1000 =
                    ' 0.025.
                    Vysledky(1) = ((InputBox101.TextBox.Text - InputBox102.TextBox.Text) ^ 2) / Vysledky(0)
                    Vysledky(2) = (InputBox102.TextBox.Text ^ 2) / R(0)

                    ' Resistance result again uses range 4 to 6 with Ω, KΩ or MΩ labels.
                    Dim MinJed As Byte = 4
                    Dim MaxJed As Byte = 6
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(0), Min_Jednotek, MinJed, MaxJed)
                    InputBox105.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    If Min_Jednotek = 4 Then
                        InputBox105.Jednotka.Text = "Ω"
                    ElseIf Min_Jednotek = 5 Then
                        InputBox105.Jednotka.Text = "KΩ"
                    Else
                        InputBox105.Jednotka.Text = "MΩ"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox106.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox106.Jednotka.Text = "mW"
                    Else
                        InputBox106.Jednotka.Text = "W"
                    End If
                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox107.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If

                ElseIf RadioButton104.Checked = True Then
                    If CDbl(InputBox102.TextBox.Text) > CDbl(InputBox101.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err02", "Výstupní napětí je větší než vstupní napětí") & "." _
                                           , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox101.Focus()
                        Exit Sub
                    ElseIf CDbl(InputBox102.TextBox.Text) = CDbl(InputBox101.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err03", "Výstupní napětí je stejné jako vstupní napětí") & "." _
                               , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox101.Focus()
                        Exit Sub
                    End If
                    Select Case InputBox103.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox103.TextBox.Text
                        Case 1
                            R(0) = InputBox103.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox103.TextBox.Text * 1000000
                    End Select
                    ' As in mode 103, R(1) is the fourth quantity with its two-step scaling.
                    Select Case InputBox104.JednotkaCombo.SelectedIndex
                        Case 0
                            R(1) = InputBox104.TextBox.Text * 0.001
                        Case 1
                            R(1) = InputBox104.TextBox.Text
                    End Select


                    ' R2 = Uout·R1/(Uin − Uout − R1·R(1)). For example, Uout 5, R1 1000, Uin 11,
                    ' R(1) 0.001 gives 5000/5 = 1000. A drop R1·R(1) larger than Uin−Uout makes
                    ' the denominator negative, which the guard below rejects.
                    Vysledky(0) = (InputBox102.TextBox.Text * R(0)) / (InputBox101.TextBox.Text - InputBox102.TextBox.Text - R(0) * R(1))
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0103", "Změň hodnotu rezistoru") & " R1.", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox103.Focus()
                        Exit Sub
                    End If
                    ' With the example, R1 dissipates 6²/1000 = 0.036 and R2 dissipates 5²/1000 =
                    ' 0.025.
                    Vysledky(1) = ((InputBox101.TextBox.Text - InputBox102.TextBox.Text) ^ 2) / R(0)
                    Vysledky(2) = (InputBox102.TextBox.Text ^ 2) / Vysledky(0)

                    Dim MinJed As Byte = 4
                    Dim MaxJed As Byte = 6
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(0), Min_Jednotek, MinJed, MaxJed)
                    InputBox105.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    If Min_Jednotek = 4 Then
                        InputBox105.Jednotka.Text = "Ω"
                    ElseIf Min_Jednotek = 5 Then
                        InputBox105.Jednotka.Text = "KΩ"
                    Else
                        InputBox105.Jednotka.Text = "MΩ"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox106.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox106.Jednotka.Text = "mW"
                    Else
                        InputBox106.Jednotka.Text = "W"
                    End If
                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox107.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If
                Else

                    ' Last mode, used when none of RadioButton101–104 is checked: both voltages
                    ' and both resistors are given, and the fourth quantity is solved.
                    If CDbl(InputBox102.TextBox.Text) > CDbl(InputBox101.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err02", "Výstupní napětí je větší než vstupní napětí") & "." _
                                           , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox101.Focus()
                        Exit Sub
                    ElseIf CDbl(InputBox102.TextBox.Text) = CDbl(InputBox101.TextBox.Text) Then
                        MessageBox.Show(Translate(t & "Err03", "Výstupní napětí je stejné jako vstupní napětí") & "." _
                              , Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox101.Focus()
                        Exit Sub
                    End If

                    Select Case InputBox103.JednotkaCombo.SelectedIndex
                        Case 0
                            R(0) = InputBox103.TextBox.Text
                        Case 1
                            R(0) = InputBox103.TextBox.Text * 1000
                        Case 2
                            R(0) = InputBox103.TextBox.Text * 1000000
                    End Select


                    ' Unlike the other second-tab modes, InputBox104 is a resistor here (R2),
                    ' scaled by 1, 1000 or 1 000 000, so its combo index means something different
                    ' depending on the mode.
                    Select Case InputBox104.JednotkaCombo.SelectedIndex
                        Case 0
                            R(1) = InputBox104.TextBox.Text
                        Case 1
                            R(1) = InputBox104.TextBox.Text * 1000
                        Case 2
                            R(1) = InputBox104.TextBox.Text * 1000000
                    End Select

                    ' The solved value is (Uin − Uout·(R1+R2)/R2)/R1, the extra current through
                    ' R1. For example, Uin 11, Uout 5, R1 1000, R2 1000 gives (11−10)/1000 =
                    ' 0.001.
                    Vysledky(0) = (InputBox101.TextBox.Text - InputBox102.TextBox.Text * ((R(0) + R(1)) / R(1))) / R(0)
                    If Vysledky(0) <= 0 Then
                        MessageBox.Show(Translate(t & "Err0101", "Dělič nelze sestrojit") & "." & vbNewLine & _
                        Translate(t & "Err0102", "Změň hodnoty rezistorů") & ".", Translate(tr & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox103.Focus()
                        Exit Sub
                    End If
                    Vysledky(1) = ((InputBox101.TextBox.Text - InputBox102.TextBox.Text) ^ 2) / R(0)
                    Vysledky(2) = (InputBox102.TextBox.Text ^ 2) / R(1)


                    ' The solved current uses range 3 to 4. Code 3 is labelled mA and anything
                    ' else A.
                    Dim MinJed As Byte = 3
                    Dim MaxJed As Byte = 4
                    Dim Min_Jednotek As String = String.Empty
                    PrevJednotek(Vysledky(0), Min_Jednotek, MinJed, MaxJed)
                    InputBox105.Vysledek.Text = Format(Vysledky(0), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox105.Jednotka.Text = "mA"
                    Else
                        InputBox105.Jednotka.Text = "A"
                    End If

                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    ' Powers here use only the given values: (Uin−Uout)²/R1 and Uout²/R2. With the
                    ' example these are 0.036 and 0.025.
                    PrevJednotek(Vysledky(1), Min_Jednotek, MinJed, MaxJed)
                    InputBox106.Vysledek.Text = Format(Vysledky(1), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox106.Jednotka.Text = "mW"
                    Else
                        InputBox106.Jednotka.Text = "W"
                    End If
                    MinJed = 3
                    MaxJed = 4
                    Min_Jednotek = String.Empty
                    PrevJednotek(Vysledky(2), Min_Jednotek, MinJed, MaxJed)
                    InputBox107.Vysledek.Text = Format(Vysledky(2), Desetiny)
                    If Min_Jednotek = 3 Then
                        InputBox107.Jednotka.Text = "mW"
                    Else
                        InputBox107.Jednotka.Text = "W"
                    End If
                End If
            Catch ex As Exception
                ' Any conversion or runtime error during the second tab's calculation ends here,
                ' after which the method simply returns.
                StandardChyba()

            End Try
        End If
    End Sub


End Class
