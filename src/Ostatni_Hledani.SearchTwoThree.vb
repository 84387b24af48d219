' Runs a brute-force search for two- or three-resistor combinations, drawn from a list of values,
' whose parallel or series equivalent equals a target resistance. Each method uses Tab to pick one
' of two control sets. It then walks every unordered combination of list items, repeats allowed,
' and advances a progress bar and percent label once per combination. It also pumps the message
' loop during the search so a stop request held in StopHledani can end it early. Each match is
' added as a row to a ListView showing the combination, its kind, the equivalent value and the
' percentage deviation from the target, and rows with zero deviation are coloured light green.
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds pairs of indices i ≤ j, from MinIndex to the end of the list, whose parallel
    ''' resistance rounded to PresnostHledani decimals equals HledanyR. With m items in that range
    ''' it visits m(m+1)/2 pairs; for example, 3 items from MinIndex 0 give
    ''' (0,0),(0,1),(0,2),(1,1),(1,2),(2,2).
    ''' </summary>
    Private Sub DvaRezistoryParalel(ByVal Tab As Byte, ByVal HledanyR As Double, ByVal MinIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        Dim Rezistor1, Rezistor2, RezSoucet, RezultatP As Double
        ' Path prefix for the Translate keys; Radio01 (parallel) or Radio02 (series) is appended
        ' to it for the kind column of each result row.
        Dim StrPOdpor As String = Language & "/Veliciny_Razeni/"

        ' Tab = 1 uses List2, Progress1, InputBox2, Stop1 and List3; any other value runs the same
        ' loop on List102, Progress101, InputBox105, Stop101 and List103.
        If Tab = 1 Then
            'Ruším 1
            Stop1.Enabled = True
            ' Items are converted to Double by late binding, so every item in range must hold a
            ' numeric value; an empty list, or a MinIndex past the last item, skips the loops
            ' entirely.
            For i As Integer = MinIndex To List2.Items.Count - 1
                'Načtení hodnoty Rezistoru 1
                Rezistor1 = List2.Items(i)
                ' j starts at i, so each unordered pair is tried once and a value paired with
                ' itself is included.
                For j As Integer = i To List2.Items.Count - 1
                    'Načtení hodnoty Rezistoru 2
                    Rezistor2 = List2.Items(j)
                    'Zvýšení Progress baru
                    Try
                        ' Setting Value above Maximum throws ArgumentOutOfRangeException, and the
                        ' empty Catch swallows it, so the bar stays at Maximum if there are more
                        ' combinations than Maximum. The label below shows Value as a percentage
                        ' of Maximum: Value 37 of Maximum 200 gives 18.5, which Math.Round rounds
                        ' to even, so it shows 18%.
                        Progress1.Value += 1
                    Catch
                    End Try
                    'Ukázání hodnoty progress baru
                    InputBox2.Jednotka.Text = Math.Round(Progress1.Value / (Progress1.Maximum / 100)) & "%"
                    'UI Update
                    If Progress1.Value Mod 10 <> 0 Then
                        ' Messages are pumped only when Value is not a multiple of 10; this lets a
                        ' stop click and repaints be handled mid-search, and any handler the user
                        ' triggers runs inside this loop.
                        System.Windows.Forms.Application.DoEvents()
                        ' The flag is checked only right after DoEvents, so a stop takes effect at
                        ' the next pumped step. This early return skips the StopHledani = 0 at the
                        ' end of the method, so the flag stays 1 on this path.
                        If StopHledani = 1 Then
                            Stop1.Enabled = False
                            Timer1.Enabled = False
                            Exit Sub
                        End If
                    End If

                    ' Parallel equivalent 1/(1/R1 + 1/R2): 100 and 300 give 1/(0.01 + 0.00333…) =
                    ' 75. A zero item makes its reciprocal infinite and the result 0.
                    RezultatP = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2)), PresnostHledani)
                    ' This is an exact Double comparison against the rounded value, so a HledanyR
                    ' with more decimals than PresnostHledani will not match.
                    If HledanyR = RezultatP Then
                        ' The stored value keeps one more decimal than the match, so a matched
                        ' pair can still show an error. For example, 100 and 200 give 66.666…,
                        ' which matches HledanyR 67 at PresnostHledani 0 but is stored as 66.7.
                        RezSoucet = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2)), PresnostHledani + 1)

                        Dim StrR1, Jed As String
                        Dim Hodnota As Double
                        Dim HodnotaJed As String
                        HodnotaJed = Jednotka
                        Hodnota = Rezistor1
                        ' After PrevJednotek with arguments 4 and 6, HodnotaJed is read as a unit
                        ' code: 4 gives Ω, 5 gives KΩ and any other value gives MΩ. The same step
                        ' repeats for each resistor and for the equivalent value.
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        ' The combination column is built as "value unit+value unit", with one
                        ' term per resistor joined by "+" for both parallel and series results.
                        StrR1 = Hodnota & " " & Jed

                        HodnotaJed = Jednotka
                        Hodnota = Rezistor2
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If

                        StrR1 = StrR1 & "+" & Hodnota & " " & Jed
                        ' Columns in order are combination, translated kind, equivalent value with
                        ' unit and percentage error; the following SubItems calls reach the row
                        ' just added through Count − 1.
                        List3.Items.Add(StrR1)
                        List3.Items(List3.Items.Count - 1).SubItems.Add(Translate(StrPOdpor & "Radio01", "Paralelní kombinace"))
                        HodnotaJed = Jednotka
                        Hodnota = RezSoucet
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        List3.Items(List3.Items.Count - 1).SubItems.Add(Hodnota & " " & Jed)
                        ' Deviation is |RezSoucet/(HledanyR/100) − 100| rounded to 2 decimals.
                        ' Continuing the example, 66.7/0.67 = 99.552…, which gives 0.45 %.
                        Dim Chyba As Double = Math.Abs(Math.Round((RezSoucet / (HledanyR / 100)) - 100, 2))
                        List3.Items(List3.Items.Count - 1).SubItems.Add(Chyba & " %")
                        ' Only a deviation that rounds to 0.00 % turns the row light green.
                        If Chyba = 0 Then List3.Items(List3.Items.Count - 1).BackColor = Color.LightGreen
                    End If
                Next
            Next
            ' Reached only when every combination ran without a stop; here only the stop button is
            ' disabled and Timer1 is left as it is, unlike on the early-exit path.
            Stop1.Enabled = False
        Else
            'Ruším 101
            Stop101.Enabled = True
            ' Same pair search as the Tab = 1 branch, writing to the second control set.
            For i As Integer = MinIndex To List102.Items.Count - 1
                'Načtení hodnoty Rezistoru 1
                Rezistor1 = List102.Items(i)
                For j As Integer = i To List102.Items.Count - 1
                    'Načtení hodnoty Rezistoru 2
                    Rezistor2 = List102.Items(j)
                    'Zvýšení Progress baru
                    Try
                        Progress101.Value += 1
                    Catch
                    End Try
                    'Ukázání hodnoty progress baru
                    InputBox105.Jednotka.Text = Math.Round(Progress101.Value / (Progress101.Maximum / 100)) & "%"
                    'UI Update
                    If Progress101.Value Mod 10 <> 0 Then
                        System.Windows.Forms.Application.DoEvents()
                        If StopHledani = 1 Then
                            Stop101.Enabled = False
                            Timer1.Enabled = False
                            Exit Sub
                        End If
                    End If

                    RezultatP = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2)), PresnostHledani)
                    If HledanyR = RezultatP Then
                        RezSoucet = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2)), PresnostHledani + 1)

                        Dim StrR1, Jed As String
                        Dim Hodnota As Double
                        Dim HodnotaJed As String
                        HodnotaJed = Jednotka
                        Hodnota = Rezistor1
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        StrR1 = Hodnota & " " & Jed

                        HodnotaJed = Jednotka
                        Hodnota = Rezistor2
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If

                        StrR1 = StrR1 & "+" & Hodnota & " " & Jed
                        List103.Items.Add(StrR1)
                        List103.Items(List103.Items.Count - 1).SubItems.Add(Translate(StrPOdpor & "Radio01", "Paralelní kombinace"))
                        HodnotaJed = Jednotka
                        Hodnota = RezSoucet
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        List103.Items(List103.Items.Count - 1).SubItems.Add(Hodnota & " " & Jed)
                        Dim Chyba As Double = Math.Abs(Math.Round((RezSoucet / (HledanyR / 100)) - 100, 2))
                        List103.Items(List103.Items.Count - 1).SubItems.Add(Chyba & " %")
                        If Chyba = 0 Then List103.Items(List103.Items.Count - 1).BackColor = Color.LightGreen
                    End If
                Next
            Next
            Stop101.Enabled = False
        End If

        ' Reached only after a search that ran to the end; clearing the flag keeps a later search
        ' from exiting at its first pumped step.
        StopHledani = 0
    End Sub

    ''' <summary>
    ''' Tries every pair whose series sum equals HledanyR. Unlike the parallel search, this one runs
    ''' from index 0 up to MaxIndex inclusive and does not check Count, so MaxIndex must not exceed
    ''' the last item index. The sum is rounded to PresnostHledani decimals, as in the parallel search.
    ''' </summary>
    Private Sub DvaRezistorySerial(ByVal Tab As Byte, ByVal HledanyR As Double, ByVal MaxIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        Dim Rezistor1, Rezistor2, RezSoucet, RezultatS As Double
        Dim StrPOdpor As String = Language & "/Veliciny_Razeni/"

        If Tab = 1 Then
            'Ruším 1
            Stop1.Enabled = True
            ' Here the start index is fixed at 0 and the upper bound comes from MaxIndex. MaxIndex
            ' = 2 visits six pairs whatever follows index 2, and a negative MaxIndex visits none.
            For i As Integer = 0 To MaxIndex
                'Načtení hodnoty Rezistoru 1
                Rezistor1 = List2.Items(i)
                ' j starts at i, so pairs are unordered and a value paired with itself is
                ' included.
                For j As Integer = i To MaxIndex
                    'Načtení hodnoty Rezistoru 2
                    Rezistor2 = List2.Items(j)
                    'Zvýšení Progress baru
                    Try
                        Progress1.Value += 1
                    Catch
                    End Try
                    'Ukázání hodnoty progress baru
                    InputBox2.Jednotka.Text = Math.Round(Progress1.Value / (Progress1.Maximum / 100)) & "%"
                    'UI Update
                    If Progress1.Value Mod 10 <> 0 Then
                        System.Windows.Forms.Application.DoEvents()
                        If StopHledani = 1 Then
                            Stop1.Enabled = False
                            Timer1.Enabled = False
                            Exit Sub
                        End If
                    End If

                    ' The series sum is rounded only for the comparison; for example, 47 and 22
                    ' give 69 and match HledanyR 69.
                    RezultatS = Math.Round(Rezistor1 + Rezistor2, PresnostHledani)
                    If HledanyR = RezultatS Then
                        ' Unlike in the parallel methods, the stored sum is not rounded. At
                        ' PresnostHledani 0, 4.7 + 2.2 = 6.9 matches HledanyR 7, and the error is
                        ' |6.9/0.07 − 100| ≈ 1.43 %.
                        RezSoucet = Rezistor1 + Rezistor2

                        Dim StrR1, Jed As String
                        Dim Hodnota As Double
                        Dim HodnotaJed As String
                        HodnotaJed = Jednotka
                        Hodnota = Rezistor1
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        StrR1 = Hodnota & " " & Jed

                        HodnotaJed = Jednotka
                        Hodnota = Rezistor2
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If

                        StrR1 = StrR1 & "+" & Hodnota & " " & Jed
                        List3.Items.Add(StrR1)
                        ' Series rows use the Radio02 key for the kind column.
                        List3.Items(List3.Items.Count - 1).SubItems.Add(Translate(StrPOdpor & "Radio02", "Sériová kombinace"))
                        HodnotaJed = Jednotka
                        Hodnota = RezSoucet
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        List3.Items(List3.Items.Count - 1).SubItems.Add(Hodnota & " " & Jed)
                        Dim Chyba As Double = Math.Abs(Math.Round((RezSoucet / (HledanyR / 100)) - 100, 2))
                        List3.Items(List3.Items.Count - 1).SubItems.Add(Chyba & " %")
                        If Chyba = 0 Then List3.Items(List3.Items.Count - 1).BackColor = Color.LightGreen
                    End If
                Next
            Next
            Stop1.Enabled = False
        Else
            'Ruším 101
            Stop101.Enabled = True
            ' Same series search on the second control set, also bounded by MaxIndex rather than
            ' the list length.
            For i As Integer = 0 To MaxIndex
                'Načtení hodnoty Rezistoru 1
                Rezistor1 = List102.Items(i)
                For j As Integer = i To MaxIndex
                    'Načtení hodnoty Rezistoru 2
                    Rezistor2 = List102.Items(j)
                    'Zvýšení Progress baru
                    Try
                        Progress101.Value += 1
                    Catch
                    End Try
                    'Ukázání hodnoty progress baru
                    InputBox105.Jednotka.Text = Math.Round(Progress101.Value / (Progress101.Maximum / 100)) & "%"
                    'UI Update
                    If Progress101.Value Mod 10 <> 0 Then
                        System.Windows.Forms.Application.DoEvents()
                        If StopHledani = 1 Then
                            Stop101.Enabled = False
                            Timer1.Enabled = False
                            Exit Sub
                        End If
                    End If

                    RezultatS = Math.Round(Rezistor1 + Rezistor2, PresnostHledani)
                    If HledanyR = RezultatS Then
                        RezSoucet = Rezistor1 + Rezistor2

                        Dim StrR1, Jed As String
                        Dim Hodnota As Double
                        Dim HodnotaJed As String
                        HodnotaJed = Jednotka
                        Hodnota = Rezistor1
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        StrR1 = Hodnota & " " & Jed

                        HodnotaJed = Jednotka
                        Hodnota = Rezistor2
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If

                        StrR1 = StrR1 & "+" & Hodnota & " " & Jed
                        List103.Items.Add(StrR1)
                        List103.Items(List103.Items.Count - 1).SubItems.Add(Translate(StrPOdpor & "Radio02", "Sériová kombinace"))
                        HodnotaJed = Jednotka
                        Hodnota = RezSoucet
                        PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                        If HodnotaJed = 4 Then
                            Jed = "Ω"
                        ElseIf HodnotaJed = 5 Then
                            Jed = "KΩ"
                        Else
                            Jed = "MΩ"
                        End If
                        List103.Items(List103.Items.Count - 1).SubItems.Add(Hodnota & " " & Jed)
                        Dim Chyba As Double = Math.Abs(Math.Round((RezSoucet / (HledanyR / 100)) - 100, 2))
                        List103.Items(List103.Items.Count - 1).SubItems.Add(Chyba & " %")
                        If Chyba = 0 Then List103.Items(List103.Items.Count - 1).BackColor = Color.LightGreen
                    End If
                Next
            Next
            Stop101.Enabled = False
        End If

        ' Reached only after a search that ran to the end; clears the stop flag for the next
        ' search.
        StopHledani = 0
    End Sub

    ''' <summary>
    ''' Extends the parallel search to triples of indices i ≤ j ≤ k from MinIndex to the end. With m
    ''' items in range it visits m(m+1)(m+2)/6 triples, so 3 items give 10, including triples that
    ''' repeat a value.
    ''' </summary>
    Private Sub TriRezistoryParalel(ByVal Tab As Byte, ByVal HledanyR As Double, ByVal MinIndex As Integer, ByVal PresnostHledani As Byte, ByVal Jednotka As String)
        Dim Rezistor1, Rezistor2, Rezistor3, RezSoucet, RezultatP As Double
        Dim StrPOdpor As String = Language & "/Veliciny_Razeni/"

        If Tab = 1 Then
            'Ruším 1
            Stop1.Enabled = True
            For i As Integer = MinIndex To List2.Items.Count - 1
                'Načtení hodnoty Rezistoru 1
                Rezistor1 = List2.Items(i)
                For j As Integer = i To List2.Items.Count - 1
                    'Načtení hodnoty Rezistoru 2
                    Rezistor2 = List2.Items(j)
                    ' k starts at j, so each unordered triple is tried once; the progress step and
                    ' the stop check now run once per triple.
                    For k As Integer = j To List2.Items.Count - 1
                        'Načtení hodnoty Rezistoru 3
                        Rezistor3 = List2.Items(k)
                        'Zvýšení Progress baru
                        Try
                            Progress1.Value += 1
                        Catch
                        End Try
                        'Ukázání hodnoty progress baru
                        InputBox2.Jednotka.Text = Math.Round(Progress1.Value / (Progress1.Maximum / 100)) & "%"
                        'UI Update
                        If Progress1.Value Mod 10 <> 0 Then
                            System.Windows.Forms.Application.DoEvents()
                            If StopHledani = 1 Then
                                Stop1.Enabled = False
                                Timer1.Enabled = False
                                Exit Sub
                            End If
                        End If

                        ' Three-way parallel equivalent: 300, 300 and 150 give 1/(1/300 + 1/300 +
                        ' 2/300) = 1/(4/300) = 75.
                        RezultatP = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2) + (1 / Rezistor3)), PresnostHledani)
                        If HledanyR = RezultatP Then
                            ' As in the pair search, the stored value keeps one decimal more than
                            ' the match and is used for both the value column and the error.
                            RezSoucet = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2) + (1 / Rezistor3)), PresnostHledani + 1)

                            Dim StrR1, Jed As String
                            Dim Hodnota As Double
                            Dim HodnotaJed As String
                            HodnotaJed = Jednotka
                            Hodnota = Rezistor1
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If
                            StrR1 = Hodnota & " " & Jed

                            HodnotaJed = Jednotka
                            Hodnota = Rezistor2
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If

                            StrR1 = StrR1 & "+" & Hodnota & " " & Jed

                            HodnotaJed = Jednotka
                            Hodnota = Rezistor3
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If

                            ' The third term is appended, so the combination column reads "value
                            ' unit+value unit+value unit".
                            StrR1 = StrR1 & "+" & Hodnota & " " & Jed
                            List3.Items.Add(StrR1)
                            List3.Items(List3.Items.Count - 1).SubItems.Add(Translate(StrPOdpor & "Radio01", "Paralelní kombinace"))
                            HodnotaJed = Jednotka
                            Hodnota = RezSoucet
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If
                            List3.Items(List3.Items.Count - 1).SubItems.Add(Hodnota & " " & Jed)
                            ' A triple that lands exactly on the target, such as 300, 300 and 150
                            ' for 75, gives 0 % and a green row.
                            Dim Chyba As Double = Math.Abs(Math.Round((RezSoucet / (HledanyR / 100)) - 100, 2))
                            List3.Items(List3.Items.Count - 1).SubItems.Add(Chyba & " %")
                            If Chyba = 0 Then List3.Items(List3.Items.Count - 1).BackColor = Color.LightGreen
                        End If
                    Next
                Next
            Next
            Stop1.Enabled = False
        Else
            'Ruším 101
            Stop101.Enabled = True
            ' Identical triple search writing to the second control set.
            For i As Integer = MinIndex To List102.Items.Count - 1
                'Načtení hodnoty Rezistoru 1
                Rezistor1 = List102.Items(i)
                For j As Integer = i To List102.Items.Count - 1
                    'Načtení hodnoty Rezistoru 2
                    Rezistor2 = List102.Items(j)
                    For k As Integer = j To List102.Items.Count - 1
                        'Načtení hodnoty Rezistoru 3
                        Rezistor3 = List102.Items(k)
                        'Zvýšení Progress baru
                        Try
                            Progress101.Value += 1
                        Catch
                        End Try
                        'Ukázání hodnoty progress baru
                        InputBox105.Jednotka.Text = Math.Round(Progress101.Value / (Progress101.Maximum / 100)) & "%"
                        'UI Update
                        If Progress101.Value Mod 10 <> 0 Then
                            System.Windows.Forms.Application.DoEvents()
                            If StopHledani = 1 Then
                                Stop101.Enabled = False
                                Timer1.Enabled = False
                                Exit Sub
                            End If
                        End If

                        RezultatP = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2) + (1 / Rezistor3)), PresnostHledani)
                        If HledanyR = RezultatP Then
                            RezSoucet = Math.Round(1 / ((1 / Rezistor1) + (1 / Rezistor2) + (1 / Rezistor3)), PresnostHledani + 1)

                            Dim StrR1, Jed As String
                            Dim Hodnota As Double
                            Dim HodnotaJed As String
                            HodnotaJed = Jednotka
                            Hodnota = Rezistor1
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If
                            StrR1 = Hodnota & " " & Jed

                            HodnotaJed = Jednotka
                            Hodnota = Rezistor2
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If

                            StrR1 = StrR1 & "+" & Hodnota & " " & Jed

                            HodnotaJed = Jednotka
                            Hodnota = Rezistor3
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If

                            StrR1 = StrR1 & "+" & Hodnota & " " & Jed
                            List103.Items.Add(StrR1)
                            List103.Items(List103.Items.Count - 1).SubItems.Add(Translate(StrPOdpor & "Radio01", "Paralelní kombinace"))
                            HodnotaJed = Jednotka
                            Hodnota = RezSoucet
                            PrevJednotek(Hodnota, HodnotaJed, 4, 6)
                            If HodnotaJed = 4 Then
                                Jed = "Ω"
                            ElseIf HodnotaJed = 5 Then
                                Jed = "KΩ"
                            Else
                                Jed = "MΩ"
                            End If
                            List103.Items(List103.Items.Count - 1).SubItems.Add(Hodnota & " " & Jed)
                            Dim Chyba As Double = Math.Abs(Math.Round((RezSoucet / (HledanyR / 100)) - 100, 2))
                            List103.Items(List103.Items.Count - 1).SubItems.Add(Chyba & " %")
                            If Chyba = 0 Then List103.Items(List103.Items.Count - 1).BackColor = Color.LightGreen
                        End If
                    Next
                Next
            Next
            Stop101.Enabled = False
        End If

        ' Reached only after a full triple search; clears the stop flag for the next search.
        StopHledani = 0
    End Sub

End Class
