' Fills a list control on this form with a preferred-number series that spans seven decades, with
' every value divided by the shared Koeficient field. The single procedure adds one hard-coded
' decade for the requested series. It then grows the list downward by inserting scaled-down copies
' at the front and upward by appending scaled-up copies at the end. Each source value is read back
' through SelectedIndex and Text, so the control's item list is the only working storage and its
' selection is moved by the fill. When List is 1 or 101, the matching list is cleared first, so a
' repeat call replaces the series instead of adding to it.
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

#Region "Dekadicka rada"

    ''' <summary>
    ''' Rada is the number of base values per decade (3, 6, 12, 24, 48, 96 or 192), and List chooses
    ''' the target control. Results are left as display strings in the list items, not returned.
    ''' After a successful call the list holds seven decades in ascending order, for example 1 to
    ''' 4,700,000 for Rada 3 when Koeficient is 1.
    ''' </summary>
    Private Sub OdporovaRada(ByVal Rada As Byte, ByVal List As Byte)
        ' The wait cursor covers the whole fill, which sets SelectedIndex and inserts items one at
        ' a time, up to 1344 items for Rada 192. It is put back at the end of the procedure.
        Me.Cursor = Cursors.WaitCursor
        ' Pocitadlo counts scaling passes. Pocitadlo2 is a list index or step count and is Int16
        ' because the largest list reaches 1344 items (7 x 192), beyond a Byte. PosledniHodnota
        ' holds the base-decade size, at most 192, which fits in a Byte (maximum 255).
        Dim Pocitadlo As Byte
        Dim Pocitadlo2 As Int16
        Dim PosledniHodnota As Byte
        ' Clearing matters beyond tidiness: PosledniHodnota is later taken from Items.Count, so
        ' leftover items would widen the copy window and mix old values into the new series.
        If List = 1 Then
            List2.Items.Clear()
        ElseIf List = 101 Then
            List102.Items.Clear()
        End If
        ' Rada is matched against fixed counts only. Any other value adds nothing, leaving just
        ' the clear and the cursor change.
        If Rada = 3 Then
            If List = 1 Then
                With List2
                    ' The string literal and Koeficient are divided late-bound, so "10" becomes a
                    ' Double. It has no decimal separator, so it parses the same in any culture.
                    ' CStr then writes the quotient with the current culture's separator, and the
                    ' later Text / 10 parses it back under that same culture.
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    ' PosledniHodnota is 3 here. It serves twice: as the number of downward steps,
                    ' and as the width of the top-decade window copied on each upward pass.
                    PosledniHodnota = .Items.Count
                    ' The base values here are two-digit (10 to 91), so one division by 10 reaches
                    ' the 1.0 to 9.1 decade. The three-digit series further down need two passes
                    ' to reach the same start.
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' Each Insert at index 0 adds one item in front, so Items.Count -
                            ' Pocitadlo2 stays at index 2 while moving back one base value each
                            ' time. With base [10, 22, 47]: step 1 reads 47 and inserts 4.7, step
                            ' 2 (count 4) reads 22 and inserts 2.2, step 3 (count 5) reads 10 and
                            ' inserts 1.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                ' Text returns the selected item's text, so SelectedIndex must be
                                ' set first or the wrong value would be divided. Inserting at the
                                ' front, working from the largest base value down, keeps the list
                                ' ascending without sorting.
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    ' Five upward passes turn the two decades present after the downward step into
                    ' seven. With Koeficient 1 for Rada 3, they add 100 to 470, then 1000 to 4700,
                    ' and so on up to 1,000,000 to 4,700,000.
                    For Pocitadlo = 1 To 5
                        ' VB evaluates both For bounds once, when the loop starts. The window is
                        ' therefore the top PosledniHodnota items as they stood before this pass,
                        ' and the Adds inside the loop do not move it. For Rada 3, pass 1 starts
                        ' at count 6 and reads indices 3 to 5.
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            .SelectedIndex = Pocitadlo2
                            ' Appending the tenfold copy at the end extends the list by one decade
                            ' per pass. The next pass's window then lands exactly on these new
                            ' items.
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' A single closing value one step above the last decade completes the
                    ' two-digit series: 10,000,000 / Koeficient. Rada 3 ends with 22 items (7 x 3
                    ' + 1).
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            Else
                ' List102 receives the same construction as List2, so both controls hold identical
                ' 22-item sequences when built for Rada 3 with the same Koeficient.
                With List102
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    ' PosledniHodnota is taken again from this control's own count. It equals 3
                    ' here because List102 was emptied at the start when List is 101.
                    PosledniHodnota = .Items.Count
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' The index stays fixed at 2 for all three steps because each front
                            ' insert raises Items.Count by one while Pocitadlo2 also rises by one.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    For Pocitadlo = 1 To 5
                        ' On the fifth pass the window is indices 15 to 17 (count 18 minus 3, up
                        ' to 17). This produces the 1,000,000 to 4,700,000 decade when Koeficient
                        ' is 1.
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            .SelectedIndex = Pocitadlo2
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' The closing 10,000,000 / Koeficient sits after the 4,700,000 entry, keeping
                    ' the list ascending.
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            End If
        ElseIf Rada = 6 Then
            If List = 1 Then
                With List2
                    ' The six base values 10, 15, 22, 33, 47 and 68 give 43 items after the full
                    ' build: six from the base, six from the downward pass, 30 from five upward
                    ' passes, plus the closing value.
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("15" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("33" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    .Items.Add(CStr("68" / Koeficient))
                    ' PosledniHodnota becomes 6, so each upward pass copies six items and the
                    ' downward pass makes six front inserts.
                    PosledniHodnota = .Items.Count
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' With six base items the read index stays at 5. Step 1 reads 68 and
                            ' inserts 6.8; step 2, at count 7, reads 47 at index 5. Step 6 inserts
                            ' 1, giving 1 to 6.8 ahead of 10 to 68.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    For Pocitadlo = 1 To 5
                        ' The upward windows for this series are indices 6 to 11, then 12 to 17,
                        ' then 18 to 23, 24 to 29 and 30 to 35. Each reads the decade the previous
                        ' pass appended.
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            .SelectedIndex = Pocitadlo2
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' The closing value makes this List2 series 43 entries long, the last being
                    ' 10,000,000 / Koeficient.
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            Else
                ' List102 gets the same six-value series and the same seven-decade span as the
                ' List2 branch above.
                With List102
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("15" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("33" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    .Items.Add(CStr("68" / Koeficient))
                    ' PosledniHodnota depends on List102 starting empty. Otherwise the count would
                    ' include earlier items and the downward pass would make more than six
                    ' inserts.
                    PosledniHodnota = .Items.Count
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' As in the other branches, Items.Count - Pocitadlo2 points at the
                            ' same index (5) throughout, working from 68 down to 10.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    For Pocitadlo = 1 To 5
                        ' Each pass takes the last six entries when the pass begins, so 100 to 680
                        ' is built from 10 to 68, and so on upward.
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            .SelectedIndex = Pocitadlo2
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' Ends the List102 six-value series at 43 entries, matching List2.
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            End If
        ElseIf Rada = 12 Then
            If List = 1 Then
                With List2
                    ' Twelve base values per decade give 85 items in total: 12 x 7 decades plus
                    ' the closing value.
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("12" / Koeficient))
                    .Items.Add(CStr("15" / Koeficient))
                    .Items.Add(CStr("18" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("27" / Koeficient))
                    .Items.Add(CStr("33" / Koeficient))
                    .Items.Add(CStr("39" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    .Items.Add(CStr("56" / Koeficient))
                    .Items.Add(CStr("68" / Koeficient))
                    .Items.Add(CStr("82" / Koeficient))
                    ' PosledniHodnota is 12 for this series.
                    PosledniHodnota = .Items.Count
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' Here the read index stays at 11, stepping from 82 down to 10 and
                            ' inserting 8.2 first and 1 last.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    For Pocitadlo = 1 To 5
                        ' After the downward pass the count is 24, so the upward windows run from
                        ' indices 12 to 23 through 60 to 71 over the five passes.
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            .SelectedIndex = Pocitadlo2
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' With Koeficient 1 the List2 series closes at 10,000,000, directly after
                    ' 8,200,000.
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            Else
                ' The List102 twelve-value build mirrors the List2 one, ending with the same 85
                ' entries.
                With List102
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("12" / Koeficient))
                    .Items.Add(CStr("15" / Koeficient))
                    .Items.Add(CStr("18" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("27" / Koeficient))
                    .Items.Add(CStr("33" / Koeficient))
                    .Items.Add(CStr("39" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    .Items.Add(CStr("56" / Koeficient))
                    .Items.Add(CStr("68" / Koeficient))
                    .Items.Add(CStr("82" / Koeficient))
                    ' Twelve again, taken from List102's fresh count.
                    PosledniHodnota = .Items.Count
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' The fixed read index 11 means the downward pass touches only the
                            ' original base decade and never re-reads an item it just inserted.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    For Pocitadlo = 1 To 5
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            ' Selecting each index before reading Text is what makes Text return
                            ' that item's value for the tenfold copy.
                            .SelectedIndex = Pocitadlo2
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' Closing value for the List102 twelve-value series.
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            End If
        ElseIf Rada = 24 Then
            If List = 1 Then
                With List2
                    ' The 24-value base decade runs 10 to 91. The finished list has 169 entries:
                    ' 24 x 7 plus one.
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("11" / Koeficient))
                    .Items.Add(CStr("12" / Koeficient))
                    .Items.Add(CStr("13" / Koeficient))
                    .Items.Add(CStr("15" / Koeficient))
                    .Items.Add(CStr("16" / Koeficient))
                    .Items.Add(CStr("18" / Koeficient))
                    .Items.Add(CStr("20" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("24" / Koeficient))
                    .Items.Add(CStr("27" / Koeficient))
                    .Items.Add(CStr("30" / Koeficient))
                    .Items.Add(CStr("33" / Koeficient))
                    .Items.Add(CStr("36" / Koeficient))
                    .Items.Add(CStr("39" / Koeficient))
                    .Items.Add(CStr("43" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    .Items.Add(CStr("51" / Koeficient))
                    .Items.Add(CStr("56" / Koeficient))
                    .Items.Add(CStr("62" / Koeficient))
                    .Items.Add(CStr("68" / Koeficient))
                    .Items.Add(CStr("75" / Koeficient))
                    .Items.Add(CStr("82" / Koeficient))
                    .Items.Add(CStr("91" / Koeficient))
                    ' PosledniHodnota is 24, still comfortably inside a Byte.
                    PosledniHodnota = .Items.Count
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' The read index stays at 23 as inserts push the base decade right, so
                            ' the inserts run from 9.1 down to 1.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    For Pocitadlo = 1 To 5
                        ' The downward pass leaves 48 items, so the first upward window is indices
                        ' 24 to 47 and the fifth is 120 to 143.
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            .SelectedIndex = Pocitadlo2
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' Adds 10,000,000 / Koeficient after the 9,100,000 entry, when Koeficient is
                    ' 1.
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            ElseIf List = 101 Then
                ' Builds the same 24-value, 169-entry sequence into List102.
                With List102
                    .Items.Add(CStr("10" / Koeficient))
                    .Items.Add(CStr("11" / Koeficient))
                    .Items.Add(CStr("12" / Koeficient))
                    .Items.Add(CStr("13" / Koeficient))
                    .Items.Add(CStr("15" / Koeficient))
                    .Items.Add(CStr("16" / Koeficient))
                    .Items.Add(CStr("18" / Koeficient))
                    .Items.Add(CStr("20" / Koeficient))
                    .Items.Add(CStr("22" / Koeficient))
                    .Items.Add(CStr("24" / Koeficient))
                    .Items.Add(CStr("27" / Koeficient))
                    .Items.Add(CStr("30" / Koeficient))
                    .Items.Add(CStr("33" / Koeficient))
                    .Items.Add(CStr("36" / Koeficient))
                    .Items.Add(CStr("39" / Koeficient))
                    .Items.Add(CStr("43" / Koeficient))
                    .Items.Add(CStr("47" / Koeficient))
                    .Items.Add(CStr("51" / Koeficient))
                    .Items.Add(CStr("56" / Koeficient))
                    .Items.Add(CStr("62" / Koeficient))
                    .Items.Add(CStr("68" / Koeficient))
                    .Items.Add(CStr("75" / Koeficient))
                    .Items.Add(CStr("82" / Koeficient))
                    .Items.Add(CStr("91" / Koeficient))
                    ' PosledniHodnota is 24, taken from List102 after its clear.
                    PosledniHodnota = .Items.Count
                    For Pocitadlo = 1 To 1
                        For Pocitadlo2 = 1 To PosledniHodnota
                            ' The index settles at 23, as in the List2 branch, reading from 91
                            ' back to 10.
                            .SelectedIndex = .Items.Count - Pocitadlo2
                            If Pocitadlo = 1 Then
                                .Items.Insert(0, CStr(.Text / 10))
                            Else
                                .Items.Insert(0, CStr(.Text / 100))
                            End If
                        Next
                    Next
                    For Pocitadlo = 1 To 5
                        ' Each window is the last 24 items when the pass begins; the Adds inside
                        ' do not change the For bounds.
                        For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                            .SelectedIndex = Pocitadlo2
                            .Items.Add(CStr(.Text * 10))
                        Next
                    Next
                    ' Closing value for the List102 24-value series.
                    .Items.Add(CStr(10000000 / Koeficient))
                End With
            End If
        ElseIf Rada = 48 Then
            ' The base decade here is three-digit (100 to 953), which is why this branch uses two
            ' downward passes and four upward ones to cover seven decades. It appends no closing
            ' value, so the list ends at 9,530,000 when Koeficient is 1.
            With List102
                .Items.Add(CStr("100" / Koeficient))
                .Items.Add(CStr("105" / Koeficient))
                .Items.Add(CStr("110" / Koeficient))
                .Items.Add(CStr("115" / Koeficient))
                .Items.Add(CStr("121" / Koeficient))
                .Items.Add(CStr("127" / Koeficient))
                .Items.Add(CStr("133" / Koeficient))
                .Items.Add(CStr("140" / Koeficient))
                .Items.Add(CStr("147" / Koeficient))
                .Items.Add(CStr("154" / Koeficient))
                .Items.Add(CStr("162" / Koeficient))
                .Items.Add(CStr("169" / Koeficient))
                .Items.Add(CStr("178" / Koeficient))
                .Items.Add(CStr("187" / Koeficient))
                .Items.Add(CStr("196" / Koeficient))
                .Items.Add(CStr("205" / Koeficient))
                .Items.Add(CStr("215" / Koeficient))
                .Items.Add(CStr("226" / Koeficient))
                .Items.Add(CStr("237" / Koeficient))
                .Items.Add(CStr("249" / Koeficient))
                .Items.Add(CStr("261" / Koeficient))
                .Items.Add(CStr("274" / Koeficient))
                .Items.Add(CStr("287" / Koeficient))
                .Items.Add(CStr("301" / Koeficient))
                .Items.Add(CStr("316" / Koeficient))
                .Items.Add(CStr("332" / Koeficient))
                .Items.Add(CStr("348" / Koeficient))
                .Items.Add(CStr("365" / Koeficient))
                .Items.Add(CStr("383" / Koeficient))
                .Items.Add(CStr("402" / Koeficient))
                .Items.Add(CStr("422" / Koeficient))
                .Items.Add(CStr("442" / Koeficient))
                .Items.Add(CStr("464" / Koeficient))
                .Items.Add(CStr("487" / Koeficient))
                .Items.Add(CStr("511" / Koeficient))
                .Items.Add(CStr("536" / Koeficient))
                .Items.Add(CStr("562" / Koeficient))
                .Items.Add(CStr("590" / Koeficient))
                .Items.Add(CStr("619" / Koeficient))
                .Items.Add(CStr("649" / Koeficient))
                .Items.Add(CStr("681" / Koeficient))
                .Items.Add(CStr("715" / Koeficient))
                .Items.Add(CStr("750" / Koeficient))
                .Items.Add(CStr("787" / Koeficient))
                .Items.Add(CStr("825" / Koeficient))
                .Items.Add(CStr("866" / Koeficient))
                .Items.Add(CStr("909" / Koeficient))
                .Items.Add(CStr("953" / Koeficient))
                ' PosledniHodnota is 48. Both downward passes read that many items, and each
                ' upward window spans that many.
                PosledniHodnota = .Items.Count
                ' Both downward passes read the base decade. Pass 1 leaves [10.0..95.3, 100..953]
                ' with count 96. In pass 2, step 1 reads index 95 (953), and step 2, at count 97,
                ' reads index 95 again, now holding 909. Base values are thus divided by 100
                ' rather than 10 a second time.
                For Pocitadlo = 1 To 2
                    For Pocitadlo2 = 1 To PosledniHodnota
                        .SelectedIndex = .Items.Count - Pocitadlo2
                        If Pocitadlo = 1 Then
                            ' The first pass inserts base / 10, producing the decade 10.0 to 95.3
                            ' ahead of 100 to 953.
                            .Items.Insert(0, CStr(.Text / 10))
                        Else
                            ' The second pass divides the same base values by 100, producing 1.00
                            ' to 9.53 in front of the 10.0 decade. The list stays ascending.
                            .Items.Insert(0, CStr(.Text / 100))
                        End If
                    Next
                Next
                ' Three decades exist after the downward passes, so four upward passes reach
                ' seven. That gives 336 items, from 1.00 to 9,530,000 when Koeficient is 1.
                For Pocitadlo = 1 To 4
                    ' At the start of the first upward pass the count is 144, so the window is
                    ' indices 96 to 143, the base decade. It becomes 1000 to 9530.
                    For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                        .SelectedIndex = Pocitadlo2
                        .Items.Add(CStr(.Text * 10))
                    Next
                Next
            End With
        ElseIf Rada = 96 Then
            With List102
                ' The 96-value base runs 100 to 976. The finished List102 holds 672 entries (96 x
                ' 7) with no closing value.
                .Items.Add(CStr("100" / Koeficient))
                .Items.Add(CStr("102" / Koeficient))
                .Items.Add(CStr("105" / Koeficient))
                .Items.Add(CStr("107" / Koeficient))
                .Items.Add(CStr("110" / Koeficient))
                .Items.Add(CStr("113" / Koeficient))
                .Items.Add(CStr("115" / Koeficient))
                .Items.Add(CStr("118" / Koeficient))
                .Items.Add(CStr("121" / Koeficient))
                .Items.Add(CStr("124" / Koeficient))
                .Items.Add(CStr("127" / Koeficient))
                .Items.Add(CStr("130" / Koeficient))
                .Items.Add(CStr("133" / Koeficient))
                .Items.Add(CStr("137" / Koeficient))
                .Items.Add(CStr("140" / Koeficient))
                .Items.Add(CStr("143" / Koeficient))
                .Items.Add(CStr("147" / Koeficient))
                .Items.Add(CStr("150" / Koeficient))
                .Items.Add(CStr("154" / Koeficient))
                .Items.Add(CStr("158" / Koeficient))
                .Items.Add(CStr("162" / Koeficient))
                .Items.Add(CStr("165" / Koeficient))
                .Items.Add(CStr("169" / Koeficient))
                .Items.Add(CStr("174" / Koeficient))
                .Items.Add(CStr("178" / Koeficient))
                .Items.Add(CStr("182" / Koeficient))
                .Items.Add(CStr("187" / Koeficient))
                .Items.Add(CStr("191" / Koeficient))
                .Items.Add(CStr("196" / Koeficient))
                .Items.Add(CStr("200" / Koeficient))
                .Items.Add(CStr("205" / Koeficient))
                .Items.Add(CStr("210" / Koeficient))
                .Items.Add(CStr("215" / Koeficient))
                .Items.Add(CStr("221" / Koeficient))
                .Items.Add(CStr("226" / Koeficient))
                .Items.Add(CStr("232" / Koeficient))
                .Items.Add(CStr("237" / Koeficient))
                .Items.Add(CStr("243" / Koeficient))
                .Items.Add(CStr("249" / Koeficient))
                .Items.Add(CStr("255" / Koeficient))
                .Items.Add(CStr("261" / Koeficient))
                .Items.Add(CStr("267" / Koeficient))
                .Items.Add(CStr("274" / Koeficient))
                .Items.Add(CStr("280" / Koeficient))
                .Items.Add(CStr("287" / Koeficient))
                .Items.Add(CStr("294" / Koeficient))
                .Items.Add(CStr("301" / Koeficient))
                .Items.Add(CStr("309" / Koeficient))
                .Items.Add(CStr("316" / Koeficient))
                .Items.Add(CStr("324" / Koeficient))
                .Items.Add(CStr("332" / Koeficient))
                .Items.Add(CStr("340" / Koeficient))
                .Items.Add(CStr("348" / Koeficient))
                .Items.Add(CStr("357" / Koeficient))
                .Items.Add(CStr("365" / Koeficient))
                .Items.Add(CStr("374" / Koeficient))
                .Items.Add(CStr("383" / Koeficient))
                .Items.Add(CStr("392" / Koeficient))
                .Items.Add(CStr("402" / Koeficient))
                .Items.Add(CStr("412" / Koeficient))
                .Items.Add(CStr("422" / Koeficient))
                .Items.Add(CStr("432" / Koeficient))
                .Items.Add(CStr("442" / Koeficient))
                .Items.Add(CStr("453" / Koeficient))
                .Items.Add(CStr("464" / Koeficient))
                .Items.Add(CStr("475" / Koeficient))
                .Items.Add(CStr("487" / Koeficient))
                .Items.Add(CStr("499" / Koeficient))
                .Items.Add(CStr("511" / Koeficient))
                .Items.Add(CStr("523" / Koeficient))
                .Items.Add(CStr("536" / Koeficient))
                .Items.Add(CStr("549" / Koeficient))
                .Items.Add(CStr("562" / Koeficient))
                .Items.Add(CStr("576" / Koeficient))
                .Items.Add(CStr("590" / Koeficient))
                .Items.Add(CStr("604" / Koeficient))
                .Items.Add(CStr("619" / Koeficient))
                .Items.Add(CStr("634" / Koeficient))
                .Items.Add(CStr("649" / Koeficient))
                .Items.Add(CStr("665" / Koeficient))
                .Items.Add(CStr("681" / Koeficient))
                .Items.Add(CStr("698" / Koeficient))
                .Items.Add(CStr("715" / Koeficient))
                .Items.Add(CStr("732" / Koeficient))
                .Items.Add(CStr("750" / Koeficient))
                .Items.Add(CStr("768" / Koeficient))
                .Items.Add(CStr("787" / Koeficient))
                .Items.Add(CStr("806" / Koeficient))
                .Items.Add(CStr("825" / Koeficient))
                .Items.Add(CStr("845" / Koeficient))
                .Items.Add(CStr("866" / Koeficient))
                .Items.Add(CStr("887" / Koeficient))
                .Items.Add(CStr("909" / Koeficient))
                .Items.Add(CStr("931" / Koeficient))
                .Items.Add(CStr("953" / Koeficient))
                .Items.Add(CStr("976" / Koeficient))
                ' PosledniHodnota is 96, still within a Byte.
                PosledniHodnota = .Items.Count
                For Pocitadlo = 1 To 2
                    For Pocitadlo2 = 1 To PosledniHodnota
                        ' In the second downward pass the count starts at 192, so the first read
                        ' is index 191 (976). Each later step reads the base value one position
                        ' lower.
                        .SelectedIndex = .Items.Count - Pocitadlo2
                        If Pocitadlo = 1 Then
                            .Items.Insert(0, CStr(.Text / 10))
                        Else
                            .Items.Insert(0, CStr(.Text / 100))
                        End If
                    Next
                Next
                For Pocitadlo = 1 To 4
                    ' After the downward passes the count is 288, so the first upward window is
                    ' indices 192 to 287.
                    For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                        .SelectedIndex = Pocitadlo2
                        ' Each tenfold copy is appended, so four passes add four decades above the
                        ' base.
                        .Items.Add(CStr(.Text * 10))
                    Next
                Next
            End With
        ElseIf Rada = 192 Then
            With List102
                ' The 192-value base runs 100 to 988 and yields 1344 entries in total. That is why
                ' Pocitadlo2 is Int16 and not Byte; 192 itself still fits PosledniHodnota's Byte
                ' range.
                .Items.Add(CStr("100" / Koeficient))
                .Items.Add(CStr("101" / Koeficient))
                .Items.Add(CStr("102" / Koeficient))
                .Items.Add(CStr("104" / Koeficient))
                .Items.Add(CStr("105" / Koeficient))
                .Items.Add(CStr("106" / Koeficient))
                .Items.Add(CStr("107" / Koeficient))
                .Items.Add(CStr("109" / Koeficient))
                .Items.Add(CStr("110" / Koeficient))
                .Items.Add(CStr("111" / Koeficient))
                .Items.Add(CStr("113" / Koeficient))
                .Items.Add(CStr("114" / Koeficient))
                .Items.Add(CStr("115" / Koeficient))
                .Items.Add(CStr("117" / Koeficient))
                .Items.Add(CStr("118" / Koeficient))
                .Items.Add(CStr("120" / Koeficient))
                .Items.Add(CStr("121" / Koeficient))
                .Items.Add(CStr("123" / Koeficient))
                .Items.Add(CStr("124" / Koeficient))
                .Items.Add(CStr("126" / Koeficient))
                .Items.Add(CStr("127" / Koeficient))
                .Items.Add(CStr("129" / Koeficient))
                .Items.Add(CStr("130" / Koeficient))
                .Items.Add(CStr("132" / Koeficient))
                .Items.Add(CStr("133" / Koeficient))
                .Items.Add(CStr("135" / Koeficient))
                .Items.Add(CStr("137" / Koeficient))
                .Items.Add(CStr("138" / Koeficient))
                .Items.Add(CStr("140" / Koeficient))
                .Items.Add(CStr("142" / Koeficient))
                .Items.Add(CStr("143" / Koeficient))
                .Items.Add(CStr("145" / Koeficient))
                .Items.Add(CStr("147" / Koeficient))
                .Items.Add(CStr("149" / Koeficient))
                .Items.Add(CStr("150" / Koeficient))
                .Items.Add(CStr("152" / Koeficient))
                .Items.Add(CStr("154" / Koeficient))
                .Items.Add(CStr("156" / Koeficient))
                .Items.Add(CStr("158" / Koeficient))
                .Items.Add(CStr("160" / Koeficient))
                .Items.Add(CStr("162" / Koeficient))
                .Items.Add(CStr("164" / Koeficient))
                .Items.Add(CStr("165" / Koeficient))
                .Items.Add(CStr("167" / Koeficient))
                .Items.Add(CStr("169" / Koeficient))
                .Items.Add(CStr("172" / Koeficient))
                .Items.Add(CStr("174" / Koeficient))
                .Items.Add(CStr("176" / Koeficient))
                .Items.Add(CStr("178" / Koeficient))
                .Items.Add(CStr("180" / Koeficient))
                .Items.Add(CStr("182" / Koeficient))
                .Items.Add(CStr("184" / Koeficient))
                .Items.Add(CStr("187" / Koeficient))
                .Items.Add(CStr("189" / Koeficient))
                .Items.Add(CStr("191" / Koeficient))
                .Items.Add(CStr("193" / Koeficient))
                .Items.Add(CStr("196" / Koeficient))
                .Items.Add(CStr("198" / Koeficient))
                .Items.Add(CStr("200" / Koeficient))
                .Items.Add(CStr("203" / Koeficient))
                .Items.Add(CStr("205" / Koeficient))
                .Items.Add(CStr("208" / Koeficient))
                .Items.Add(CStr("210" / Koeficient))
                .Items.Add(CStr("213" / Koeficient))
                .Items.Add(CStr("215" / Koeficient))
                .Items.Add(CStr("218" / Koeficient))
                .Items.Add(CStr("221" / Koeficient))
                .Items.Add(CStr("223" / Koeficient))
                .Items.Add(CStr("226" / Koeficient))
                .Items.Add(CStr("229" / Koeficient))
                .Items.Add(CStr("232" / Koeficient))
                .Items.Add(CStr("234" / Koeficient))
                .Items.Add(CStr("237" / Koeficient))
                .Items.Add(CStr("240" / Koeficient))
                .Items.Add(CStr("243" / Koeficient))
                .Items.Add(CStr("246" / Koeficient))
                .Items.Add(CStr("249" / Koeficient))
                .Items.Add(CStr("252" / Koeficient))
                .Items.Add(CStr("255" / Koeficient))
                .Items.Add(CStr("258" / Koeficient))
                .Items.Add(CStr("261" / Koeficient))
                .Items.Add(CStr("264" / Koeficient))
                .Items.Add(CStr("267" / Koeficient))
                .Items.Add(CStr("271" / Koeficient))
                .Items.Add(CStr("274" / Koeficient))
                .Items.Add(CStr("277" / Koeficient))
                .Items.Add(CStr("280" / Koeficient))
                .Items.Add(CStr("284" / Koeficient))
                .Items.Add(CStr("287" / Koeficient))
                .Items.Add(CStr("291" / Koeficient))
                .Items.Add(CStr("294" / Koeficient))
                .Items.Add(CStr("298" / Koeficient))
                .Items.Add(CStr("301" / Koeficient))
                .Items.Add(CStr("305" / Koeficient))
                .Items.Add(CStr("309" / Koeficient))
                .Items.Add(CStr("312" / Koeficient))
                .Items.Add(CStr("316" / Koeficient))
                .Items.Add(CStr("320" / Koeficient))
                .Items.Add(CStr("324" / Koeficient))
                .Items.Add(CStr("328" / Koeficient))
                .Items.Add(CStr("332" / Koeficient))
                .Items.Add(CStr("336" / Koeficient))
                .Items.Add(CStr("340" / Koeficient))
                .Items.Add(CStr("344" / Koeficient))
                .Items.Add(CStr("348" / Koeficient))
                .Items.Add(CStr("352" / Koeficient))
                .Items.Add(CStr("357" / Koeficient))
                .Items.Add(CStr("361" / Koeficient))
                .Items.Add(CStr("365" / Koeficient))
                .Items.Add(CStr("370" / Koeficient))
                .Items.Add(CStr("374" / Koeficient))
                .Items.Add(CStr("379" / Koeficient))
                .Items.Add(CStr("383" / Koeficient))
                .Items.Add(CStr("388" / Koeficient))
                .Items.Add(CStr("392" / Koeficient))
                .Items.Add(CStr("397" / Koeficient))
                .Items.Add(CStr("402" / Koeficient))
                .Items.Add(CStr("407" / Koeficient))
                .Items.Add(CStr("412" / Koeficient))
                .Items.Add(CStr("417" / Koeficient))
                .Items.Add(CStr("422" / Koeficient))
                .Items.Add(CStr("427" / Koeficient))
                .Items.Add(CStr("432" / Koeficient))
                .Items.Add(CStr("437" / Koeficient))
                .Items.Add(CStr("442" / Koeficient))
                .Items.Add(CStr("448" / Koeficient))
                .Items.Add(CStr("453" / Koeficient))
                .Items.Add(CStr("459" / Koeficient))
                .Items.Add(CStr("464" / Koeficient))
                .Items.Add(CStr("470" / Koeficient))
                .Items.Add(CStr("475" / Koeficient))
                .Items.Add(CStr("481" / Koeficient))
                .Items.Add(CStr("487" / Koeficient))
                .Items.Add(CStr("493" / Koeficient))
                .Items.Add(CStr("499" / Koeficient))
                .Items.Add(CStr("505" / Koeficient))
                .Items.Add(CStr("511" / Koeficient))
                .Items.Add(CStr("517" / Koeficient))
                .Items.Add(CStr("523" / Koeficient))
                .Items.Add(CStr("530" / Koeficient))
                .Items.Add(CStr("536" / Koeficient))
                .Items.Add(CStr("542" / Koeficient))
                .Items.Add(CStr("549" / Koeficient))
                .Items.Add(CStr("556" / Koeficient))
                .Items.Add(CStr("562" / Koeficient))
                .Items.Add(CStr("569" / Koeficient))
                .Items.Add(CStr("576" / Koeficient))
                .Items.Add(CStr("583" / Koeficient))
                .Items.Add(CStr("590" / Koeficient))
                .Items.Add(CStr("597" / Koeficient))
                .Items.Add(CStr("604" / Koeficient))
                .Items.Add(CStr("612" / Koeficient))
                .Items.Add(CStr("619" / Koeficient))
                .Items.Add(CStr("626" / Koeficient))
                .Items.Add(CStr("634" / Koeficient))
                .Items.Add(CStr("642" / Koeficient))
                .Items.Add(CStr("649" / Koeficient))
                .Items.Add(CStr("657" / Koeficient))
                .Items.Add(CStr("665" / Koeficient))
                .Items.Add(CStr("673" / Koeficient))
                .Items.Add(CStr("681" / Koeficient))
                .Items.Add(CStr("690" / Koeficient))
                .Items.Add(CStr("698" / Koeficient))
                .Items.Add(CStr("706" / Koeficient))
                .Items.Add(CStr("715" / Koeficient))
                .Items.Add(CStr("723" / Koeficient))
                .Items.Add(CStr("732" / Koeficient))
                .Items.Add(CStr("741" / Koeficient))
                .Items.Add(CStr("750" / Koeficient))
                .Items.Add(CStr("759" / Koeficient))
                .Items.Add(CStr("768" / Koeficient))
                .Items.Add(CStr("777" / Koeficient))
                .Items.Add(CStr("787" / Koeficient))
                .Items.Add(CStr("796" / Koeficient))
                .Items.Add(CStr("806" / Koeficient))
                .Items.Add(CStr("816" / Koeficient))
                .Items.Add(CStr("825" / Koeficient))
                .Items.Add(CStr("835" / Koeficient))
                .Items.Add(CStr("845" / Koeficient))
                .Items.Add(CStr("856" / Koeficient))
                .Items.Add(CStr("866" / Koeficient))
                .Items.Add(CStr("876" / Koeficient))
                .Items.Add(CStr("887" / Koeficient))
                .Items.Add(CStr("898" / Koeficient))
                .Items.Add(CStr("909" / Koeficient))
                .Items.Add(CStr("920" / Koeficient))
                .Items.Add(CStr("931" / Koeficient))
                .Items.Add(CStr("942" / Koeficient))
                .Items.Add(CStr("953" / Koeficient))
                .Items.Add(CStr("965" / Koeficient))
                .Items.Add(CStr("976" / Koeficient))
                .Items.Add(CStr("988" / Koeficient))
                ' PosledniHodnota is 192, the largest base count any branch uses.
                PosledniHodnota = .Items.Count
                For Pocitadlo = 1 To 2
                    For Pocitadlo2 = 1 To PosledniHodnota
                        ' The second downward pass begins at count 384, reading index 383 (988).
                        ' It works back through the base decade and inserts values from 9.88 down
                        ' to 1.00.
                        .SelectedIndex = .Items.Count - Pocitadlo2
                        If Pocitadlo = 1 Then
                            .Items.Insert(0, CStr(.Text / 10))
                        Else
                            .Items.Insert(0, CStr(.Text / 100))
                        End If
                    Next
                Next
                For Pocitadlo = 1 To 4
                    ' The first upward window is indices 384 to 575, the base decade after 384
                    ' items were inserted in front.
                    For Pocitadlo2 = .Items.Count - PosledniHodnota To .Items.Count - 1
                        .SelectedIndex = Pocitadlo2
                        ' The last pass appends the 1,000,000 to 9,880,000 decade when Koeficient
                        ' is 1, bringing the count to 1344.
                        .Items.Add(CStr(.Text * 10))
                    Next
                Next
            End With
        End If
        ' Restores the normal cursor once the requested series has been built, or after only the
        ' clear for an unmatched Rada.
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
