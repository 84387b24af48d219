' Searches lists of resistor values for combinations of four resistors in series, five in parallel
' or five in series whose total, rounded to a chosen number of decimals, equals a target, and adds
' each hit to a results table. Each search uses one of two control sets picked by Tab: 1 uses
' List2, List3, Progress1, InputBox2 and Stop1, and any other value uses List102, List103,
' Progress101, InputBox105 and Stop101. The nested loops start each inner index at the outer one,
' so each multiset of values is tried once. A progress bar counts combinations, and
' Application.DoEvents keeps the window responsive while the shared StopHledani flag is polled for
' an abort. Each match is shown through PrevJednotek and Translate, with its total, its deviation
' in percent and a green background when the deviation is zero.
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

    '* Sériová kombinace 4-rezistorů
    Private Sub CtyriRezistorySerial(ByVal Tab As Byte, ByVal HledanyR As Double, _
           ByVal MaxIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        ' Tab picks the control set. HledanyR is the target, compared after the sum is rounded to
        ' PresnostHledani decimals. MaxIndex is the last list index used, and Jednotka is the unit
        ' code handed to PrevJednotek. With MaxIndex = 2 (three values a, b, c) the four loops
        ' visit C(6,4) = 15 combinations, from a,a,a,a to c,c,c,c, and never a reordering of one
        ' already seen.
        Dim i1, i2, i3, i4, VSR, SR, i1Orig, i2Orig, i3Orig As Double
        ' Key prefix for Translate. Under it, Radio02 labels series rows and Radio01 labels
        ' parallel rows, with the Czech text passed as the second argument.
        Dim Path As String = Language & "/Veliciny_Razeni/" 'Jazyk
        Dim RealRezistor As Double, i1PredJednotka, i2PredJednotka, IPrevod, ISource As Byte
        Dim Prevod As String
        Dim i1Dispaly, i2Disp, i3Disp, i4Disp, RozdilVSR As Double
        Dim JednPrevod As String, SourceIndex1, SourceIndex2, SourceIndex3, SourceIndex4 As Integer
        Dim PrevodR As String
        If Tab = 1 Then
            ' The stop button is enabled only while this search runs. It is disabled again at the
            ' normal end or on abort.
            Stop1.Enabled = True
            ' Each inner loop starts at the index of the loop around it, so values are taken in
            ' nondecreasing index order and one value may be used several times in a combination.
            For SourceIndex1 = 0 To MaxIndex
                ' List items are converted to Double implicitly, so each entry has to hold a
                ' numeric resistance or the conversion throws.
                i1 = Me.List2.Items(SourceIndex1)
                For SourceIndex2 = SourceIndex1 To MaxIndex
                    i2 = Me.List2.Items(SourceIndex2)
                    For SourceIndex3 = SourceIndex2 To MaxIndex
                        i3 = Me.List2.Items(SourceIndex3)
                        For SourceIndex4 = SourceIndex3 To MaxIndex
                            i4 = Me.List2.Items(SourceIndex4)
                            ' One progress step per combination. Setting Value above Maximum
                            ' throws, and the empty Catch lets the search go on with the bar left
                            ' full.
                            Try
                                Me.Progress1.Value += 1
                            Catch ex As Exception

                            End Try
                            ' Percent is Value / (Maximum / 100), rounded to a whole number, so
                            ' Maximum 300 and Value 150 show 50%. It is written into the Jednotka
                            ' field of InputBox2.
                            Me.InputBox2.Jednotka.Text = CStr(Math.Round(Me.Progress1.Value / (Me.Progress1.Maximum / 100))) & "%"
                            ' Messages are pumped only when Value is not a multiple of 10, which
                            ' is nine steps out of ten. Once Value sticks at Maximum, this test
                            ' gives the same answer for the rest of the search.
                            If (Me.Progress1.Value Mod 10) <> 0 Then
                                Application.DoEvents()
                                ' StopHledani = 1 ends the search at once. Rows already added stay
                                ' in the list, the stop button and Timer1 are disabled, and the
                                ' method returns before the reset of StopHledani at its end.
                                If StopHledani = 1 Then
                                    Me.Stop1.Enabled = False
                                    Timer1.Enabled = False
                                    Exit Sub
                                End If
                            End If

                            ' The sum is rounded to PresnostHledani decimals before the exact
                            ' comparison. With PresnostHledani = 0, 47 + 47 + 4.7 + 1 = 99.7
                            ' rounds to 100 and matches HledanyR = 100. Math.Round rounds halves
                            ' to even, so 100.5 also becomes 100.
                            RealRezistor = Math.Round(i1 + i2 + i3 + i4, PresnostHledani)
                            If HledanyR = RealRezistor Then
                                ' The unrounded sum is kept for the displayed total and the
                                ' deviation, so the listed total can differ from HledanyR.
                                VSR = i1 + i2 + i3 + i4
                                i1PredJednotka = 4
                                IPrevod = 6
                                ' PrevodR is reset to Jednotka before every conversion because it
                                ' is read back after each PrevJednotek call as the unit chosen for
                                ' that value.
                                PrevodR = Jednotka
                                i1Dispaly = i1
                                ' The conversion works on i1Dispaly, not on i1. Afterwards PrevodR
                                ' is read as a unit code: 4 gives Ω, 5 gives KΩ and anything else
                                ' gives MΩ.
                                PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                ' The row text takes the form "value unit+value unit+value
                                ' unit+value unit", in loop order.
                                Prevod = CStr(i1Dispaly) & " " & JednPrevod
                                PrevodR = Jednotka
                                i2Disp = i2
                                PrevJednotek(i2Disp, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                Prevod = Prevod & "+" & CStr(i2Disp) & " " & JednPrevod
                                PrevodR = Jednotka
                                i3Disp = i3
                                PrevJednotek(i3Disp, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                Prevod = Prevod & "+" & CStr(i3Disp) & " " & JednPrevod
                                PrevodR = Jednotka
                                i4Disp = i4
                                PrevJednotek(i4Disp, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                Prevod = Prevod & "+" & CStr(i4Disp) & " " & JednPrevod
                                ' One ListView row per match: the text column holds the parts,
                                ' followed by subitems for combination type, total and deviation,
                                ' in that order.
                                List3.Items.Add(Prevod)
                                List3.Items(List3.Items.Count - 1).SubItems.Add(Translate(Path & "Radio02", "Sériová kombinace"))
                                i1PredJednotka = 4
                                IPrevod = 6
                                PrevodR = Jednotka
                                ' The total goes through the same conversion and unit choice as
                                ' the parts.
                                i1Dispaly = VSR
                                PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                List3.Items(List3.Items.Count - 1).SubItems.Add(CStr(i1Dispaly) & " " & JednPrevod)
                                ' Deviation is |VSR / (HledanyR / 100) − 100|, rounded to 2
                                ' decimals, which is the percent by which the unrounded total
                                ' misses the target. VSR = 99.7 and HledanyR = 100 give 99.7 − 100
                                ' = −0.3, shown as 0.3 %.
                                RozdilVSR = Math.Abs(Math.Round(((VSR / (HledanyR / 100)) - 100), 2))
                                List3.Items(List3.Items.Count - 1).SubItems.Add(CStr(RozdilVSR) & " %")
                                ' Only a total that equals the target to two decimals of percent
                                ' is coloured green. Matches that only hit after rounding stay
                                ' uncoloured.
                                If RozdilVSR = 0 Then
                                    List3.Items(List3.Items.Count - 1).BackColor = Color.LightGreen
                                End If
                            End If
                        Next
                    Next
                Next
            Next
            ' Reached only when every combination has been tried without an abort.
            Stop1.Enabled = False
        Else
            ' Same search on the second tab's controls, taken for any Tab other than 1. It uses
            ' List102 as the source, List103 for results, Progress101 and InputBox105 for progress
            ' and Stop101.
            Stop101.Enabled = True
            For SourceIndex1 = 0 To MaxIndex
                i1 = Me.List102.Items(SourceIndex1)
                For SourceIndex2 = SourceIndex1 To MaxIndex
                    i2 = Me.List102.Items(SourceIndex2)
                    For SourceIndex3 = SourceIndex2 To MaxIndex
                        i3 = Me.List102.Items(SourceIndex3)
                        For SourceIndex4 = SourceIndex3 To MaxIndex
                            i4 = Me.List102.Items(SourceIndex4)
                            ' As on the first tab, an overflowing Progress101.Value is ignored and
                            ' the search continues.
                            Try
                                Me.Progress101.Value += 1
                            Catch ex As Exception

                            End Try
                            Me.InputBox105.Jednotka.Text = CStr(Math.Round(Me.Progress101.Value / (Me.Progress101.Maximum / 100))) & "%"
                            ' Same pumping and abort rule as on the first tab: DoEvents and the
                            ' StopHledani check run only when Value is not a multiple of 10.
                            If (Me.Progress101.Value Mod 10) <> 0 Then
                                Application.DoEvents()
                                If StopHledani = 1 Then
                                    Me.Stop101.Enabled = False
                                    Timer1.Enabled = False
                                    Exit Sub
                                End If
                            End If

                            ' Same rounded comparison as on the first tab, so results match for
                            ' identical lists and inputs.
                            RealRezistor = Math.Round(i1 + i2 + i3 + i4, PresnostHledani)
                            If HledanyR = RealRezistor Then
                                VSR = i1 + i2 + i3 + i4
                                i1PredJednotka = 4
                                IPrevod = 6
                                PrevodR = Jednotka
                                i1Dispaly = i1
                                PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                Prevod = CStr(i1Dispaly) & " " & JednPrevod
                                PrevodR = Jednotka
                                i2Disp = i2
                                PrevJednotek(i2Disp, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                Prevod = Prevod & "+" & CStr(i2Disp) & " " & JednPrevod
                                PrevodR = Jednotka
                                i3Disp = i3
                                PrevJednotek(i3Disp, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                Prevod = Prevod & "+" & CStr(i3Disp) & " " & JednPrevod
                                PrevodR = Jednotka
                                i4Disp = i4
                                PrevJednotek(i4Disp, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                Prevod = Prevod & "+" & CStr(i4Disp) & " " & JednPrevod
                                ' Rows go to List103 with the same column order as List3.
                                List103.Items.Add(Prevod)
                                List103.Items(List103.Items.Count - 1).SubItems.Add(Translate(Path & "Radio02", "Sériová kombinace"))
                                i1PredJednotka = 4
                                IPrevod = 6
                                PrevodR = Jednotka
                                i1Dispaly = VSR
                                PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                If PrevodR = 4 Then
                                    JednPrevod = "Ω"
                                ElseIf PrevodR = 5 Then
                                    JednPrevod = "KΩ"
                                Else
                                    JednPrevod = "MΩ"
                                End If
                                List103.Items(List103.Items.Count - 1).SubItems.Add(CStr(i1Dispaly) & " " & JednPrevod)
                                ' Deviation from the unrounded sum, as on the first tab.
                                RozdilVSR = Math.Abs(Math.Round(((VSR / (HledanyR / 100)) - 100), 2))
                                List103.Items(List103.Items.Count - 1).SubItems.Add(CStr(RozdilVSR) & " %")
                                If RozdilVSR = 0 Then
                                    List103.Items(List103.Items.Count - 1).BackColor = Color.LightGreen
                                End If
                            End If

                        Next
                    Next
                Next
            Next
            Stop101.Enabled = False
        End If
        ' Runs after either branch finishes normally, so the next search starts with the flag
        ' cleared.
        StopHledani = 0
    End Sub
    '* Paralelní kombinace 5-rezistorů
    Private Sub PetRezistoryParalel(ByVal Tab As Byte, ByVal HledanyR As Double, _
               ByVal MinIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        ' Unlike the series searches, the outer index runs from MinIndex to the last list item
        ' rather than from 0 to a passed maximum, and each inner index starts at the outer one.
        ' With three items and MinIndex 0, that gives C(7,5) = 21 combinations.
        Dim i1, i2, i3, i4, i5, VSR, SR, i1Orig, i2Orig As Double
        Dim Path As String = Language & "/Veliciny_Razeni/" 'Jazyk
        Dim RealRezistor As Double, i1PredJednotka, i2PredJednotka, IPrevod, ISource As Byte
        Dim Prevod As String
        Dim i1Dispaly, i2Disp, i3Disp, i4Disp, RozdilVSR, i5Disp As Double
        Dim JednPrevod As String, SourceIndex1, SourceIndex2, SourceIndex3, SourceIndex4, SourceIndex5 As Integer
        Dim PrevodR As String
        If Tab = 1 Then
            ' Stop1 is enabled only for this search and disabled at its end or on abort.
            Stop1.Enabled = True
            ' All five loops end at the last item of List2, so every entry from MinIndex onward
            ' can take part.
            For SourceIndex1 = MinIndex To Me.List2.Items.Count - 1
                i1 = Me.List2.Items(SourceIndex1)
                For SourceIndex2 = SourceIndex1 To Me.List2.Items.Count - 1
                    i2 = Me.List2.Items(SourceIndex2)
                    For SourceIndex3 = SourceIndex2 To Me.List2.Items.Count - 1
                        i3 = Me.List2.Items(SourceIndex3)
                        For SourceIndex4 = SourceIndex3 To Me.List2.Items.Count - 1
                            i4 = Me.List2.Items(SourceIndex4)
                            For SourceIndex5 = SourceIndex4 To Me.List2.Items.Count - 1
                                i5 = Me.List2.Items(SourceIndex5)
                                ' An overflowing progress value is swallowed so the search keeps
                                ' running.
                                Try
                                    Me.Progress1.Value += 1
                                Catch ex As Exception

                                End Try
                                ' Percent text, computed as Value / (Maximum / 100) and rounded to
                                ' a whole number.
                                Me.InputBox2.Jednotka.Text = CStr(Math.Round(Me.Progress1.Value / (Me.Progress1.Maximum / 100))) & "%"
                                ' DoEvents and the abort check run only when Value is not a
                                ' multiple of 10.
                                If (Me.Progress1.Value Mod 10) <> 0 Then
                                    Application.DoEvents()
                                    ' On abort the rows found so far stay, the controls are
                                    ' disabled and StopHledani is not reset here.
                                    If StopHledani = 1 Then
                                        Me.Stop1.Enabled = False
                                        Timer1.Enabled = False
                                        Exit Sub
                                    End If
                                End If

                                ' Parallel resistance is 1 / (1/i1 + … + 1/i5), so five 1000 Ω
                                ' resistors give 1 / 0.005 = 200. Because the arithmetic is
                                ' Double, a zero value makes its reciprocal infinite and the
                                ' result 0, with no exception.
                                RealRezistor = Math.Round(1 / ((1 / i1) + (1 / i2) + (1 / i3) + (1 / i4) + (1 / i5)), PresnostHledani)
                                If HledanyR = RealRezistor Then
                                    ' The shown total is rounded one decimal finer than the
                                    ' comparison. With PresnostHledani = 0, a combination giving
                                    ' 199.6 matches 200 but displays 199.6 with a deviation of 0.2
                                    ' %.
                                    VSR = Math.Round(1 / ((1 / i1) + (1 / i2) + (1 / i3) + (1 / i4) + (1 / i5)), PresnostHledani + 1)
                                    i1PredJednotka = 4
                                    IPrevod = 6
                                    ' PrevodR is reset before each conversion because the call's
                                    ' unit result is read from it.
                                    PrevodR = Jednotka
                                    i1Dispaly = i1
                                    PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = CStr(i1Dispaly) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i2Disp = i2
                                    PrevJednotek(i2Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i2Disp) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i3Disp = i3
                                    PrevJednotek(i3Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i3Disp) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i4Disp = i4
                                    PrevJednotek(i4Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i4Disp) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i5Disp = i5
                                    PrevJednotek(i5Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i5Disp) & " " & JednPrevod
                                    ' The row text joins the five parts with "+", although the
                                    ' combination is parallel. The type subitem on the next line
                                    ' marks it as parallel.
                                    List3.Items.Add(Prevod)
                                    ' Radio01 is the translation key for the parallel label.
                                    List3.Items(List3.Items.Count - 1).SubItems.Add(Translate(Path & "Radio01", "Paralelní kombinace"))
                                    i1PredJednotka = 4
                                    IPrevod = 6
                                    PrevodR = Jednotka
                                    ' The rounded parallel total is converted like the parts.
                                    i1Dispaly = VSR
                                    PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    List3.Items(List3.Items.Count - 1).SubItems.Add(CStr(i1Dispaly) & " " & JednPrevod)
                                    ' The deviation uses VSR, which is already rounded to
                                    ' PresnostHledani + 1 decimals, so it reflects that rounding:
                                    ' 199.6 against 200 gives |99.8 − 100| = 0.2 %.
                                    RozdilVSR = Math.Abs(Math.Round(((VSR / (HledanyR / 100)) - 100), 2))
                                    List3.Items(List3.Items.Count - 1).SubItems.Add(CStr(RozdilVSR) & " %")
                                    ' Green marks only results whose rounded total hits the target
                                    ' exactly to two decimals of percent.
                                    If RozdilVSR = 0 Then
                                        List3.Items(List3.Items.Count - 1).BackColor = Color.LightGreen
                                    End If
                                End If

                            Next
                        Next
                    Next
                Next
            Next
            Stop1.Enabled = False
        Else
            ' Second tab: List102 as the source, List103 for results, Progress101, InputBox105 and
            ' Stop101.
            Stop101.Enabled = True
            ' Starts at MinIndex and runs to the last item of List102, like the first tab.
            For SourceIndex1 = MinIndex To Me.List102.Items.Count - 1
                i1 = Me.List102.Items(SourceIndex1)
                For SourceIndex2 = SourceIndex1 To Me.List102.Items.Count - 1
                    i2 = Me.List102.Items(SourceIndex2)
                    For SourceIndex3 = SourceIndex2 To Me.List102.Items.Count - 1
                        i3 = Me.List102.Items(SourceIndex3)
                        For SourceIndex4 = SourceIndex3 To Me.List102.Items.Count - 1
                            i4 = Me.List102.Items(SourceIndex4)
                            For SourceIndex5 = SourceIndex4 To Me.List102.Items.Count - 1
                                i5 = Me.List102.Items(SourceIndex5)
                                Try
                                    Me.Progress101.Value += 1
                                Catch ex As Exception

                                End Try
                                ' Percent shown in InputBox105 for this tab.
                                Me.InputBox105.Jednotka.Text = CStr(Math.Round(Me.Progress101.Value / (Me.Progress101.Maximum / 100))) & "%"
                                If (Me.Progress101.Value Mod 10) <> 0 Then
                                    Application.DoEvents()
                                    If StopHledani = 1 Then
                                        Me.Stop101.Enabled = False
                                        Timer1.Enabled = False
                                        Exit Sub
                                    End If
                                End If

                                ' Same reciprocal formula and rounding as on the first tab.
                                RealRezistor = Math.Round(1 / ((1 / i1) + (1 / i2) + (1 / i3) + (1 / i4) + (1 / i5)), PresnostHledani)
                                If HledanyR = RealRezistor Then
                                    ' Shown total is one decimal finer than the comparison, as
                                    ' above.
                                    VSR = Math.Round(1 / ((1 / i1) + (1 / i2) + (1 / i3) + (1 / i4) + (1 / i5)), PresnostHledani + 1)
                                    i1PredJednotka = 4
                                    IPrevod = 6
                                    PrevodR = Jednotka
                                    i1Dispaly = i1
                                    PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = CStr(i1Dispaly) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i2Disp = i2
                                    PrevJednotek(i2Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i2Disp) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i3Disp = i3
                                    PrevJednotek(i3Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i3Disp) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i4Disp = i4
                                    PrevJednotek(i4Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i4Disp) & " " & JednPrevod
                                    PrevodR = Jednotka
                                    i5Disp = i5
                                    PrevJednotek(i5Disp, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    Prevod = Prevod & "+" & CStr(i5Disp) & " " & JednPrevod
                                    List103.Items.Add(Prevod)
                                    ' Parallel label for the second tab's row.
                                    List103.Items(List103.Items.Count - 1).SubItems.Add(Translate(Path & "Radio01", "Paralelní kombinace"))
                                    i1PredJednotka = 4
                                    IPrevod = 6
                                    PrevodR = Jednotka
                                    i1Dispaly = VSR
                                    PrevJednotek(i1Dispaly, PrevodR, i1PredJednotka, IPrevod)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    List103.Items(List103.Items.Count - 1).SubItems.Add(CStr(i1Dispaly) & " " & JednPrevod)
                                    ' Deviation from the finer-rounded total, as on the first tab.
                                    RozdilVSR = Math.Abs(Math.Round(((VSR / (HledanyR / 100)) - 100), 2))
                                    List103.Items(List103.Items.Count - 1).SubItems.Add(CStr(RozdilVSR) & " %")
                                    If RozdilVSR = 0 Then
                                        List103.Items(List103.Items.Count - 1).BackColor = Color.LightGreen
                                    End If
                                End If


                            Next
                        Next
                    Next
                Next
            Next
            Stop101.Enabled = False
        End If
        ' Cleared only on normal completion of either branch.
        StopHledani = 0
    End Sub

    '* Sériová kombinace 5-rezistorů
    Private Sub PetRezistorySerial(ByVal Tab As Byte, ByVal HledanyR As Double, _
           ByVal MaxIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        ' Same five-value series search as the other methods, but with one body for both tabs. The
        ' controls are picked once at the start and the five values sit in array R, so one loop
        ' formats all parts and the total.
        Dim Path As String = Language & "/Veliciny_Razeni/" 'Jazyk
        Dim R(4) As Double, VSR, Disp, RozdilVSR As Double
        Dim SourceIndex1, SourceIndex2, SourceIndex3, SourceIndex4, SourceIndex5, k As Integer
        Dim Prevod, PrevodR, JednPrevod As String
        ' Tab 1 pracuje s List2, List3, Progress1, InputBox2 a Stop1, tab 2 s List102, List103,
        ' Progress101, InputBox105 a Stop101, stejně jako CtyriRezistorySerial.
        Dim Zdroj As ListBox = IIf(Tab = 1, List2, List102)
        ' IIf evaluates both controls and returns Object, which is converted to the declared
        ' control type on assignment. Every later step goes through these locals, so the tab
        ' choice is made only here.
        Dim Vysledky As ListView = IIf(Tab = 1, List3, List103)
        Dim Prubeh As ProgressBar = IIf(Tab = 1, Progress1, Progress101)
        Dim Procenta As InputBox = IIf(Tab = 1, InputBox2, InputBox105)
        Dim Zastavit As Button = IIf(Tab = 1, Stop1, Stop101)
        ' The stop button is enabled only while this search runs.
        Zastavit.Enabled = True
        ' Five nested loops from 0 to MaxIndex, each inner index starting at the outer one.
        ' MaxIndex = 2 gives C(7,5) = 21 combinations, each multiset once.
        For SourceIndex1 = 0 To MaxIndex
            R(0) = Zdroj.Items(SourceIndex1)
            For SourceIndex2 = SourceIndex1 To MaxIndex
                R(1) = Zdroj.Items(SourceIndex2)
                For SourceIndex3 = SourceIndex2 To MaxIndex
                    R(2) = Zdroj.Items(SourceIndex3)
                    For SourceIndex4 = SourceIndex3 To MaxIndex
                        R(3) = Zdroj.Items(SourceIndex4)
                        For SourceIndex5 = SourceIndex4 To MaxIndex
                            R(4) = Zdroj.Items(SourceIndex5)
                            Try
                                ' One progress step per combination. An overflow past Maximum is
                                ' swallowed.
                                Prubeh.Value += 1
                            Catch ex As Exception

                            End Try
                            ' Percent is Value / (Maximum / 100), so Maximum 1000 and Value 250
                            ' show 25%.
                            Procenta.Jednotka.Text = CStr(Math.Round(Prubeh.Value / (Prubeh.Maximum / 100))) & "%"
                            ' Pumps messages and checks for abort only when Value is not a
                            ' multiple of 10.
                            If (Prubeh.Value Mod 10) <> 0 Then
                                Application.DoEvents()
                                ' Abort leaves rows already added, disables the stop button and
                                ' Timer1, and returns before StopHledani is reset.
                                If StopHledani = 1 Then
                                    Zastavit.Enabled = False
                                    Timer1.Enabled = False
                                    Exit Sub
                                End If
                            End If

                            ' VSR keeps the unrounded sum for display and deviation. Only the
                            ' comparison below rounds it.
                            VSR = R(0) + R(1) + R(2) + R(3) + R(4)
                            ' With PresnostHledani = 1, a sum of 10.04 rounds to 10 and matches
                            ' HledanyR = 10.
                            If HledanyR = Math.Round(VSR, PresnostHledani) Then
                                Prevod = String.Empty
                                ' Jednotlivé rezistory a nakonec jejich součet, každý převedený
                                ' jako v CtyriRezistorySerial (4 = Ω, 5 = KΩ, jinak MΩ).
                                For k = 0 To 5
                                    ' k = 0 to 4 take the five resistors and k = 5 takes the sum,
                                    ' so the six conversions run in the same order as in
                                    ' CtyriRezistorySerial.
                                    If k < 5 Then Disp = R(k) Else Disp = VSR
                                    ' Reset each pass because PrevodR is read back as the unit
                                    ' chosen for Disp.
                                    PrevodR = Jednotka
                                    ' The literals 4 and 6 are the same arguments the other
                                    ' methods pass through i1PredJednotka and IPrevod.
                                    PrevJednotek(Disp, PrevodR, 4, 6)
                                    If PrevodR = 4 Then
                                        JednPrevod = "Ω"
                                    ElseIf PrevodR = 5 Then
                                        JednPrevod = "KΩ"
                                    Else
                                        JednPrevod = "MΩ"
                                    End If
                                    ' k = 0 starts the text, k = 1 to 4 append "+part", and the
                                    ' row is added only at k = 5. That way the type and total
                                    ' subitems land on the new row in the same column order as the
                                    ' other methods.
                                    If k = 0 Then
                                        Prevod = CStr(Disp) & " " & JednPrevod
                                    ElseIf k < 5 Then
                                        Prevod = Prevod & "+" & CStr(Disp) & " " & JednPrevod
                                    Else
                                        Vysledky.Items.Add(Prevod)
                                        Vysledky.Items(Vysledky.Items.Count - 1).SubItems.Add(Translate(Path & "Radio02", "Sériová kombinace"))
                                        Vysledky.Items(Vysledky.Items.Count - 1).SubItems.Add(CStr(Disp) & " " & JednPrevod)
                                    End If
                                Next
                                ' Deviation is |VSR / (HledanyR / 100) − 100| to two decimals. VSR
                                ' = 10.04 and HledanyR = 10 give |100.4 − 100| = 0.4 %.
                                RozdilVSR = Math.Abs(Math.Round(((VSR / (HledanyR / 100)) - 100), 2))
                                ' Appended to the row created at k = 5, which is always the last
                                ' item at this point.
                                Vysledky.Items(Vysledky.Items.Count - 1).SubItems.Add(CStr(RozdilVSR) & " %")
                                ' Only a deviation of exactly 0 after rounding is marked green.
                                If RozdilVSR = 0 Then
                                    Vysledky.Items(Vysledky.Items.Count - 1).BackColor = Color.LightGreen
                                End If
                            End If
                        Next
                    Next
                Next
            Next
        Next
        ' Reached only when all combinations were tried.
        Zastavit.Enabled = False
        ' Clears the abort flag so the next search is not stopped at its first check.
        StopHledani = 0
    End Sub

End Class
