' Brute-force searches a list of resistor values for series triples and parallel quadruples whose
' total, rounded to PresnostHledani decimals, equals a target value. Each hit becomes a result row
' holding the component values joined by "+", the translated kind of combination, the combined
' value and its percent deviation from the target. Tab picks which of two identical sets of list,
' progress, label and stop controls the loops use. While searching, both methods push a progress
' bar and pump Windows messages, so a stop request raised through StopHledani can end the loops
' early. Every displayed value passes through PrevJednotek with limits 4 and 6, and the unit code
' it leaves behind selects Ω, KΩ or MΩ.
Imports System.Resources
Imports System.Threading
Imports Microsoft.VisualBasic
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

#Region "Hledání rezistorů"
    ''' <summary>
    ''' Lists every unordered triple from indexes 0..MaxIndex whose sum, rounded to PresnostHledani
    ''' decimals, equals HledanyR.
    ''' MaxIndex must be below the list's item count, or Items.Item throws. Tab = 1 uses
    ''' List2/Progress1/InputBox2/Stop1/List3; any other value uses the 1xx controls. Both share
    ''' Timer1 and StopHledani.
    ''' </summary>
    Private Sub TriRezistorySerial(ByVal Tab As Byte, ByVal HledanyR As Double, ByVal MaxIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        ' RCelk holds the total only after rounding and is used just for the match test, while the
        ' unrounded sum is kept separately for display and deviation.
        Dim R1, R2, R3, RCelk As Double
        ' Prefix for the translation keys of the combination type column; the Radio02 key follows
        ' it.
        Dim key_text As String = Language & "/Veliciny_Razeni/"
        If Tab = 1 Then
            Stop1.Enabled = True
            ' The inner loops start at the outer index, so each multiset is visited once and a
            ' value may repeat; 3 values (MaxIndex = 2) give 10 triples, not 27.
            For i As Integer = 0 To MaxIndex
                ' The list entry is converted to Double on assignment, so every entry must be
                ' numeric text or a number.
                R1 = List2.Items.Item(i)
                For i2 As Integer = i To MaxIndex
                    R2 = List2.Items.Item(i2)
                    For i3 As Integer = i2 To MaxIndex
                        R3 = List2.Items.Item(i3)
                        ' Once Value reaches Maximum the increment throws and the exception is
                        ' swallowed, so the bar stays full while the loops continue.
                        Try : Progress1.Value += 1 : Catch : End Try
                        ' Percent shown beside the input: with Maximum = 200 and Value = 50, 50 /
                        ' (200 / 100) = 25, giving "25%".
                        InputBox2.Jednotka.Text = Math.Round((Progress1.Value / (Progress1.Maximum / 100))) & "%"
                        ' Messages are pumped and the stop flag is read whenever the progress
                        ' value is not a multiple of 10, which keeps the form and its Stop button
                        ' responsive inside the tight loop.
                        If Progress1.Value Mod 10 <> 0 Then
                            Application.DoEvents()
                            ' On a stop request the method leaves before the reset at its end, so
                            ' StopHledani stays 1 and Timer1 is turned off only on this path.
                            If StopHledani = 1 Then Stop1.Enabled = False : Timer1.Enabled = False : Exit Sub
                        End If
                        ' Rounding widens the match: with PresnostHledani = 0 a sum of 999.6
                        ' rounds to 1000 and matches HledanyR = 1000.
                        RCelk = Math.Round(R1 + R2 + R3, PresnostHledani)
                        If HledanyR = RCelk Then
                            Dim NewR As Double
                            ' The unrounded sum is kept so the deviation column shows how far the
                            ' rounded match really is from the target.
                            NewR = R1 + R2 + R3
                            Dim PrevResult As Double
                            Dim PrevUnit As String
                            ' These two limits are passed to PrevJednotek for every value below;
                            ' the trailing notes tie 4 to Ω and 6 to MΩ.
                            Dim DolniMez As Byte = 4 'Ω
                            Dim HorniMez As Byte = 6 'MΩ
                            PrevUnit = Jednotka
                            PrevResult = R1
                            ' PrevResult and PrevUnit are read back right after this call, so the
                            ' text is built from whatever values and unit code they hold once it
                            ' returns.
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            Dim jednotkaR As String
                            ' Unit code 4 shows Ω, 5 shows KΩ and any other code falls through to
                            ' MΩ.
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            Dim ElementR As String = PrevResult & " " & jednotkaR

                            PrevUnit = Jednotka
                            PrevResult = R2
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                            PrevUnit = Jednotka
                            PrevResult = R3
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            ElementR = ElementR & "+" & PrevResult & " " & jednotkaR


                            ' The new row is always the last item, so the following SubItems calls
                            ' address it through Count - 1.
                            List3.Items.Add(ElementR)
                            ' Translate receives the key and a Czech fallback text for the type
                            ' column.
                            List3.Items.Item(List3.Items.Count - 1).SubItems.Add(Translate(key_text & "Radio02", "Sériová kombinace"))
                            PrevUnit = Jednotka
                            PrevResult = NewR
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            List3.Items.Item(List3.Items.Count - 1).SubItems.Add(PrevResult & " " & jednotkaR)
                            ' Deviation in percent of the target: continuing the example, 999.6 /
                            ' (1000 / 100) - 100 = -0.04, whose absolute value 0.04 is shown as
                            ' "0.04 %".
                            Dim CasveOdchylka As Double = Math.Abs(Math.Round(NewR / (HledanyR / 100) - 100, 2))
                            List3.Items.Item(List3.Items.Count - 1).SubItems.Add(CasveOdchylka & " %")
                            ' Only a row whose deviation rounds to 0.00 % is highlighted green.
                            If CasveOdchylka = 0 Then List3.Items.Item(List3.Items.Count - 1).BackColor = Color.LightGreen
                        End If
                    Next
                Next
            Next
            ' Reached only when all triples were tried without a stop request.
            Stop1.Enabled = False
        Else
            ' Same search as the Tab = 1 branch, driving List102, Progress101, InputBox105,
            ' Stop101 and List103 instead.
            Stop101.Enabled = True
            For i As Integer = 0 To MaxIndex
                R1 = List102.Items.Item(i)
                For i2 As Integer = i To MaxIndex
                    R2 = List102.Items.Item(i2)
                    For i3 As Integer = i2 To MaxIndex
                        R3 = List102.Items.Item(i3)
                        ' The increment is wrapped in Try the same way as in the Tab = 1 branch.
                        Try : Progress101.Value += 1 : Catch : End Try
                        InputBox105.Jednotka.Text = Math.Round((Progress101.Value / (Progress101.Maximum / 100))) & "%"
                        If Progress101.Value Mod 10 <> 0 Then
                            Application.DoEvents()
                            If StopHledani = 1 Then Stop101.Enabled = False : Timer1.Enabled = False : Exit Sub
                        End If
                        ' Match test on the rounded sum, exactly as in the Tab = 1 branch.
                        RCelk = Math.Round(R1 + R2 + R3, PresnostHledani)
                        If HledanyR = RCelk Then
                            Dim NewR As Double
                            NewR = R1 + R2 + R3
                            Dim PrevResult As Double
                            Dim PrevUnit As String
                            Dim DolniMez As Byte = 4 'Ω
                            Dim HorniMez As Byte = 6 'MΩ
                            PrevUnit = Jednotka
                            PrevResult = R1
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            Dim jednotkaR As String
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            Dim ElementR As String = PrevResult & " " & jednotkaR

                            PrevUnit = Jednotka
                            PrevResult = R2
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                            PrevUnit = Jednotka
                            PrevResult = R3
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            ElementR = ElementR & "+" & PrevResult & " " & jednotkaR
                            List103.Items.Add(ElementR)
                            List103.Items.Item(List103.Items.Count - 1).SubItems.Add(Translate(key_text & "Radio02", "Sériová kombinace"))


                            PrevUnit = Jednotka
                            PrevResult = NewR
                            PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                            If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                            List103.Items.Item(List103.Items.Count - 1).SubItems.Add(PrevResult & " " & jednotkaR)
                            Dim CasveOdchylka As Double = Math.Abs(Math.Round(NewR / (HledanyR / 100) - 100, 2))
                            List103.Items.Item(List103.Items.Count - 1).SubItems.Add(CasveOdchylka & " %")
                            If CasveOdchylka = 0 Then List103.Items.Item(List103.Items.Count - 1).BackColor = Color.LightGreen
                        End If
                    Next
                Next
            Next
            Stop101.Enabled = False
        End If
        ' Cleared only after a search that ran to completion.
        StopHledani = 0
    End Sub

    ''' <summary>
    ''' Finds four-resistor parallel combinations, drawing values from index MinIndex to the end of
    ''' the list rather than from 0 to a maximum index, and adding each match to the results list
    ''' with the type text "Paralelní kombinace". It follows the same Tab split, progress, stop and
    ''' formatting steps as TriRezistorySerial.
    ''' </summary>
    Private Sub CtyriRezistoryParalel(ByVal Tab As Byte, ByVal HledanyR As Double, ByVal MinIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        Dim R1, R2, R3, R4, RCelk As Double
        Dim key_text As String = Language & "/Veliciny_Razeni/"
        If Tab = 1 Then
            Stop1.Enabled = True
            ' With i <= i2 <= i3 <= i4, n values from MinIndex give C(n + 3, 4) quadruples; 3
            ' values give 15.
            For i As Integer = MinIndex To List2.Items.Count - 1
                R1 = List2.Items.Item(i)
                For i2 As Integer = i To List2.Items.Count - 1
                    R2 = List2.Items.Item(i2)
                    For i3 As Integer = i2 To List2.Items.Count - 1
                        R3 = List2.Items.Item(i3)
                        For i4 As Integer = i3 To List2.Items.Count - 1
                            R4 = List2.Items.Item(i4)
                            ' An overflowing progress value is swallowed here as in the series
                            ' search.
                            Try : Progress1.Value += 1 : Catch : End Try
                            InputBox2.Jednotka.Text = Math.Round((Progress1.Value / (Progress1.Maximum / 100))) & "%"
                            If Progress1.Value Mod 10 <> 0 Then
                                Application.DoEvents()
                                If StopHledani = 1 Then Stop1.Enabled = False : Timer1.Enabled = False : Exit Sub
                            End If
                            ' Parallel total 1 / (1/R1 + 1/R2 + 1/R3 + 1/R4); a zero value makes
                            ' one term infinite in Double arithmetic, so the total becomes 0.
                            RCelk = Math.Round(1 / ((1 / R1) + (1 / R2) + (1 / R3) + (1 / R4)), PresnostHledani)
                            If HledanyR = RCelk Then
                                Dim NewR As Double
                                ' Unlike the series search, the displayed total is rounded to one
                                ' decimal more than the match test: four 330 values give 82.5,
                                ' which Math.Round to 0 decimals turns into 82 by rounding to
                                ' even, so HledanyR = 82 matches while NewR keeps 82.5.
                                NewR = Math.Round(1 / ((1 / R1) + (1 / R2) + (1 / R3) + (1 / R4)), PresnostHledani + 1)
                                Dim PrevResult As Double
                                Dim PrevUnit As String
                                Dim DolniMez As Byte = 4 'Ω
                                Dim HorniMez As Byte = 6 'MΩ
                                PrevUnit = Jednotka
                                PrevResult = R1
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                Dim jednotkaR As String
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                Dim ElementR As String = PrevResult & " " & jednotkaR

                                PrevUnit = Jednotka
                                PrevResult = R2
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                                PrevUnit = Jednotka
                                PrevResult = R3
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                                PrevUnit = Jednotka
                                PrevResult = R4
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                                ' The component values are joined with "+" here too; only the type
                                ' column tells a parallel row apart from a series one.
                                List3.Items.Add(ElementR)
                                List3.Items.Item(List3.Items.Count - 1).SubItems.Add(Translate(key_text & "Radio01", "Paralelní kombinace"))
                                PrevUnit = Jednotka
                                PrevResult = NewR
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                List3.Items.Item(List3.Items.Count - 1).SubItems.Add(PrevResult & " " & jednotkaR)
                                ' With the 82.5 example, 82.5 / (82 / 100) - 100 is about 0.61,
                                ' shown as "0.61 %", so this row is not highlighted.
                                Dim CasveOdchylka As Double = Math.Abs(Math.Round(NewR / (HledanyR / 100) - 100, 2))
                                List3.Items.Item(List3.Items.Count - 1).SubItems.Add(CasveOdchylka & " %")
                                If CasveOdchylka = 0 Then List3.Items.Item(List3.Items.Count - 1).BackColor = Color.LightGreen
                            End If
                        Next
                    Next
                Next
            Next
            Stop1.Enabled = False
        Else
            ' Mirror of the Tab = 1 parallel branch on the 1xx controls, looping from MinIndex to
            ' the end of List102.
            Stop101.Enabled = True
            For i As Integer = MinIndex To List102.Items.Count - 1
                R1 = List102.Items.Item(i)
                For i2 As Integer = i To List102.Items.Count - 1
                    R2 = List102.Items.Item(i2)
                    For i3 As Integer = i2 To List102.Items.Count - 1
                        R3 = List102.Items.Item(i3)
                        For i4 As Integer = i3 To List102.Items.Count - 1
                            R4 = List102.Items.Item(i4)
                            Try : Progress101.Value += 1 : Catch : End Try
                            InputBox105.Jednotka.Text = Math.Round((Progress101.Value / (Progress101.Maximum / 100))) & "%"
                            If Progress101.Value Mod 10 <> 0 Then
                                Application.DoEvents()
                                If StopHledani = 1 Then Stop101.Enabled = False : Timer1.Enabled = False : Exit Sub
                            End If
                            ' Same rounded parallel total as the Tab = 1 branch, used only for the
                            ' match test.
                            RCelk = Math.Round(1 / ((1 / R1) + (1 / R2) + (1 / R3) + (1 / R4)), PresnostHledani)
                            If HledanyR = RCelk Then
                                Dim NewR As Double
                                ' One extra decimal again, so the displayed total and its
                                ' deviation can differ from the rounded match value.
                                NewR = Math.Round(1 / ((1 / R1) + (1 / R2) + (1 / R3) + (1 / R4)), PresnostHledani + 1)

                                Dim PrevResult As Double
                                Dim PrevUnit As String
                                Dim DolniMez As Byte = 4 'Ω
                                Dim HorniMez As Byte = 6 'MΩ
                                PrevUnit = Jednotka
                                PrevResult = R1
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                Dim jednotkaR As String
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                Dim ElementR As String = PrevResult & " " & jednotkaR

                                PrevUnit = Jednotka
                                PrevResult = R2
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                                PrevUnit = Jednotka
                                PrevResult = R3
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                                PrevUnit = Jednotka
                                PrevResult = R4
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                ElementR = ElementR & "+" & PrevResult & " " & jednotkaR

                                List103.Items.Add(ElementR)
                                List103.Items.Item(List103.Items.Count - 1).SubItems.Add(Translate(key_text & "Radio01", "Paralelní kombinace"))
                                PrevUnit = Jednotka
                                PrevResult = NewR
                                PrevJednotek(PrevResult, PrevUnit, DolniMez, HorniMez)
                                If PrevUnit = 4 Then jednotkaR = "Ω" Else If PrevUnit = 5 Then jednotkaR = "KΩ" Else jednotkaR = "MΩ"
                                List103.Items.Item(List103.Items.Count - 1).SubItems.Add(PrevResult & " " & jednotkaR)
                                Dim CasveOdchylka As Double = Math.Abs(Math.Round(NewR / (HledanyR / 100) - 100, 2))
                                List103.Items.Item(List103.Items.Count - 1).SubItems.Add(CasveOdchylka & " %")
                                If CasveOdchylka = 0 Then List103.Items.Item(List103.Items.Count - 1).BackColor = Color.LightGreen
                            End If
                        Next
                    Next
                Next
            Next
            ' Reached only when the whole quadruple search finished without a stop request.
            Stop101.Enabled = False
        End If
        ' As in the series search, the flag is cleared only after a full run, not after a stop.
        StopHledani = 0
    End Sub

#End Region

End Class
