' Code-behind for a resistor-combination search form with two tabs: the first searches
' two-resistor (and optionally three-resistor) parallel and serial combinations using settings,
' and the second searches one chosen connection type and resistor count picked on the form. Each
' tab has an input box with a unit combo, validated on leaving it, and Vypocet refuses to run
' while that box still shows an error. Vypocet clears old results, has OdporovaRada fill the value
' list, finds where the target sits in that list, and sizes the progress bar from the combination
' counts. It then runs the search routines, which fill a hidden list, and copies that list into
' the visible list, sorted by TridOdchylku. The shared flags StopHledani and SmazatStatistiku let
' Smazat stop a running search and keep its statistics from being written; the print methods all
' print PrintDocument1.
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True for an empty box. RN comes in as the raw text, and for the K and M units it is
    ''' replaced by the value in ohms. For the plain ohm unit the text is compared as is, so VB
    ''' converts it to Double in the range test. Example: 4.7 with index 1 gives 4700, which is in
    ''' range. Text that cannot be converted throws and ends in the Catch branch, which gives the
    ''' same range message.
    ''' </summary>
    Private Function KontrolaInputbox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim RadekLanguage As String
        RadekLanguage = Language & "/Global/"
        If RN.Length = 0 Then Return True
        Try
            If InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                RN = CDbl(InputBox1.TextBox.Text) * 1000
            ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                RN = CDbl(InputBox1.TextBox.Text) * 1000000
            End If
            ' The upper bound 999999000 is 999999 K expressed in ohms, matching the limit quoted
            ' in the message.
            If RN < 0.001 Or RN > 999999000 Then StrError = Translate(RadekLanguage & "Info01", "Povolená hodnota (Min;Max") & ": 0,001 Ω; 999999 KΩ" : Return False
        Catch
            StrError = Translate(RadekLanguage & "Info01", "Povolená hodnota (Min;Max") & ": 0,001 Ω; 999999 KΩ" : Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' The message stays on the ErrorProvider until a later valid entry clears it, and Vypocet
    ''' checks that same error text before it computes.
    ''' </summary>
    Private Sub Inputbox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String
        If KontrolaInputbox1(InputBox1.TextBox.Text, StrError) = False Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Same check as KontrolaInputbox1, applied to the second tab's input box.
    ''' </summary>
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim RadekLanguage As String
        RadekLanguage = Language & "/Global/"
        If RN.Length = 0 Then Return True
        Try
            If InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                RN = CDbl(InputBox101.TextBox.Text) * 1000
            ElseIf InputBox101.JednotkaCombo.SelectedIndex = 2 Then
                RN = CDbl(InputBox101.TextBox.Text) * 1000000
            End If
            If CDbl(RN) < 0.001 Or CDbl(RN) > 999999000 Then StrError = Translate(RadekLanguage & "Info01", "Povolená hodnota (Min;Max") & ": 0,001 Ω; 999999 KΩ" : Return False
        Catch
            StrError = Translate(RadekLanguage & "Info01", "Povolená hodnota (Min;Max") & ": 0,001 Ω; 999999 KΩ" : Return False
        End Try
        Return True
    End Function
    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim StrError As String
        If KontrolaInputBox101(InputBox101.TextBox.Text, StrError) = False Then
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, StrError)
            InputBox101.TextBox.Focus()
        Else
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Clears both the input and the results on whichever tab is active. If that tab's Stop button
    ''' is enabled, a search is running, so StopHledani makes the search routines stop and
    ''' SmazatStatistiku keeps Vypocet from writing statistics into the just-cleared fields.
    ''' </summary>
    Public Sub Smazat()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            If Stop1.Enabled = True Then StopHledani = 1 : SmazatStatistiku = 1
            InputBox1.Focus()
            InputBox1.TextBox.Text = String.Empty
            InputBox3.Vysledek.Text = String.Empty
            InputBox4.Vysledek.Text = String.Empty
            InputBox5.Vysledek.Text = String.Empty
            List1.Items.Clear()
            List3.Items.Clear()
            Stop1.Enabled = False
            Panel2.Focus() : InputBox1.Focus()
        Else
            If Stop101.Enabled = True Then StopHledani = 1 : SmazatStatistiku = 1
            InputBox101.Focus()
            InputBox101.TextBox.Text = String.Empty
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty
            InputBox108.Vysledek.Text = String.Empty
            List101.Items.Clear()
            List103.Items.Clear()
            Stop101.Enabled = False
            Panel102.Focus() : InputBox101.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Like Smazat but keeps the input text and does not touch the stop flags. Vypocet calls it
    ''' before each search so both lists start empty, and the copy loop relies on that when it
    ''' indexes List1 and List101 by i.
    ''' </summary>
    Public Sub SmazatVysledky()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            InputBox1.Focus()
            InputBox3.Vysledek.Text = String.Empty
            InputBox4.Vysledek.Text = String.Empty
            InputBox5.Vysledek.Text = String.Empty
            List1.Items.Clear()
            List3.Items.Clear()
            Stop1.Enabled = False
            Panel2.Focus() : InputBox1.Focus()
        Else
            InputBox101.Focus()
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty
            InputBox108.Vysledek.Text = String.Empty
            List101.Items.Clear()
            List103.Items.Clear()
            Stop101.Enabled = False
            Panel102.Focus() : InputBox101.Focus()
        End If
    End Sub
    ''' <summary>
    ''' An enabled Stop button means a search is already in progress, so a second call does nothing
    ''' until that search ends.
    ''' </summary>
    Public Sub Vypocet()
        If Not (Stop1.Enabled = True Or Stop101.Enabled = True) Then
            Dim RadekGlobal, RadekLanguage As String, Pocet1 As Double, PoziceTecky1 As Integer, PoziceTecky2 As Integer, TextJednotky1 As String, DesetinnaMista As Byte
            Dim Pocet2 As Double, PoziceTecky201 As Integer, PoziceTecky202 As Integer, TextJednotky101 As String, DesetinnaMista101 As Byte, RadaEscape As Byte
            RadekGlobal = Language & "/Global/" : RadekLanguage = Language & "/Ostatni_Hledani/"
            If TabControl1.SelectedTab.Name = "TabPage1" Then
                ' A pending validation error blocks the search and is reported in a message box.
                If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Then MessageBox.Show(Translate(RadekGlobal & "Info02", "Oprav všechny chyby") & ".", Translate(RadekGlobal & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                If InputBox1.TextBox.Text = String.Empty Then InputBox1.Focus() : Exit Sub
                Try
                    SmazatVysledky()
                    StopHledani = 0
                    SmazatStatistiku = 0
                    ' Pocet1 stays in the chosen unit. Koeficient records the multiplier, and
                    ' TextJednotky1 records the prefix that is passed to the search routines.
                    If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                        Pocet1 = CDbl(InputBox1.TextBox.Text) : Koeficient = 1 : TextJednotky1 = String.Empty
                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                        Pocet1 = CDbl(InputBox1.TextBox.Text) : Koeficient = 1000 : TextJednotky1 = "K"
                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                        Pocet1 = CDbl(InputBox1.TextBox.Text) : Koeficient = 1000000 : TextJednotky1 = "M"
                    End If
                    ' Counts the digits after the decimal separator of the input, whichever of
                    ' comma or dot the culture prints. Example: 4.7 becomes "4.7" with the
                    ' separator at position 2 of 3, giving 1. A whole number such as 470 has no
                    ' separator and leaves 0.
                    For i = 1 To Len(CStr(Pocet1))
                        If Mid(CStr(Pocet1), i, 1) = "," Or Mid(CStr(Pocet1), i, 1) = "." Then DesetinnaMista = Len(CStr(Pocet1)) - i : Exit For
                    Next
                    ' The Rada setting picks the series size passed to OdporovaRada: "0" gives 3,
                    ' "1" gives 6, "2" gives 12, and any other value gives 24.
                    If ReadSetting("Setting\Ostatni_Hledani", "Rada") = "0" Then
                        OdporovaRada(3, 1)
                    ElseIf ReadSetting("Setting\Ostatni_Hledani", "Rada") = "1" Then
                        OdporovaRada(6, 1)
                    ElseIf ReadSetting("Setting\Ostatni_Hledani", "Rada") = "2" Then
                        OdporovaRada(12, 1)
                    Else
                        OdporovaRada(24, 1)
                    End If
                    ' PoziceTecky1 becomes the index of the first List2 value above the target, or
                    ' the last index when none is larger. Example: with the values 1, 2.2, 4.7, 10
                    ' and a target of 3.3, it is 2 (4.7). The parallel searches take this index.
                    For i = 0 To List2.Items.Count - 1
                        If List2.Items(i) > Pocet1 Then PoziceTecky1 = i : Exit For
                        PoziceTecky1 = i
                    Next
                    ' PoziceTecky2 becomes the index of the last value below the target (1, that
                    ' is 2.2, in the same example). It is -1 when the first value is not below the
                    ' target, and the serial searches take this index.
                    For i = 0 To List2.Items.Count - 1
                        If List2.Items(i) < Pocet1 Then PoziceTecky2 = i Else PoziceTecky2 = i - 1 : Exit For
                    Next

                    Dim Progress As Double
                    ' Automat "3" adds the three-resistor searches. The progress maximum is the
                    ' sum of the combination counts of every search that will run.
                    If ReadSetting("Setting\Ostatni_Hledani", "Automat") = "3" Then
                        Progress = PocetKombinaciParalel(2, PoziceTecky1)
                        Progress = Progress + PocetKombinaciParalel(3, PoziceTecky1)
                        Progress = Progress + PocetKombinaciSerial(2, PoziceTecky2)
                        Progress = Progress + PocetKombinaciSerial(3, PoziceTecky2)
                        ' An empty count is raised to 1 so the progress bar never gets a maximum
                        ' of zero.
                        If Progress = 0 Then Progress = 1
                        Progress1.Minimum = 0 : Progress1.Maximum = Progress
                        ' TimeStart is taken just as Timer1 starts, so elapsed time is measured
                        ' from the beginning of the search.
                        TimeStart = GetTickCount() : Timer1.Enabled = True
                        DvaRezistoryParalel(1, Pocet1, PoziceTecky1, DesetinnaMista, TextJednotky1)
                        ' After each search, a nonzero StopHledani means the user stopped it. The
                        ' flag is reset and the remaining searches are skipped.
                        If StopHledani <> 0 Then
                            StopHledani = 0
                        Else
                            DvaRezistorySerial(1, Pocet1, PoziceTecky2, DesetinnaMista, TextJednotky1)
                            If StopHledani <> 0 Then
                                StopHledani = 0
                            Else
                                TriRezistoryParalel(1, Pocet1, PoziceTecky1, DesetinnaMista, TextJednotky1)
                                If StopHledani <> 0 Then
                                    StopHledani = 0
                                Else
                                    TriRezistorySerial(1, Pocet1, PoziceTecky2, DesetinnaMista, TextJednotky1)
                                    If StopHledani <> 0 Then StopHledani = 0
                                End If
                            End If
                        End If
                    Else
                        Progress = PocetKombinaciParalel(2, PoziceTecky1)
                        Progress = Progress + PocetKombinaciSerial(2, PoziceTecky2)
                        If Progress = 0 Then Progress = 1
                        Progress1.Minimum = 0 : Progress1.Maximum = Progress
                        TimeStart = GetTickCount() : Timer1.Enabled = True
                        DvaRezistoryParalel(1, Pocet1, PoziceTecky1, DesetinnaMista, TextJednotky1)
                        If StopHledani <> 0 Then
                            StopHledani = 0
                        Else
                            DvaRezistorySerial(1, Pocet1, PoziceTecky2, DesetinnaMista, TextJednotky1)
                            If StopHledani <> 0 Then StopHledani = 0
                        End If
                    End If
                    Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
                    ' The progress value reached by the search is kept before the bar is reused
                    ' for the copy step, and it is shown later as a statistic.
                    Dim RadaOld As Double = Progress1.Value
                    If List3.Items.Count > 0 Then
                        InputBox2.Popis.Text = Translate(RadekLanguage & "Text011", "Připravuji výsledky, prosím čekejte") : InputBox2.Jednotka.Text = "0%" : Progress1.Value = 0
                        System.Windows.Forms.Application.DoEvents()
                        ' Sorting is switched off while items are added and the sorter is applied
                        ' once afterwards.
                        List1.Sorting = SortOrder.None
                        For i = 0 To List3.Items.Count - 1
                            ' When SW is 0 the first column shows image 0 of ImageList1 instead of
                            ' text. Otherwise the text is copied. The three subitems and the
                            ' LightGreen highlight are copied in either case.
                            If SW = 0 Then List1.SmallImageList = ImageList1 : List1.Items.Add(String.Empty, 0) Else List1.Items.Add(List3.Items(i).Text)
                            List1.Items(i).SubItems.Add(List3.Items(i).SubItems(1).Text)
                            List1.Items(i).SubItems.Add(List3.Items(i).SubItems(2).Text)
                            List1.Items(i).SubItems.Add(List3.Items(i).SubItems(3).Text)
                            If List3.Items(i).BackColor = Color.LightGreen Then List1.Items(i).BackColor = Color.LightGreen
                        Next
                    End If
                    List1.ListViewItemSorter = New TridOdchylku
                    List1.Sorting = SortOrder.Ascending
                    With List1
                        ' A width of -2 makes the ListView size each column to fit its header
                        ' text.
                        .Columns(0).Width = -2 : .Columns(1).Width = -2
                        .Columns(2).Width = -2 : .Columns(3).Width = -2
                    End With
                    ' Statistics are written only when Smazat did not clear the form during the
                    ' search.
                    If SmazatStatistiku = 0 Then
                        InputBox3.Vysledek.Text = List2.Items.Count
                        InputBox4.Vysledek.Text = List1.Items.Count
                        InputBox5.Vysledek.Text = RadaOld
                    End If
                    ' The progress bar and its label are reset to their idle "remaining time"
                    ' state for the next search.
                    Progress1.Value = 0 : Progress1.Maximum = 0 : InputBox2.Popis.Text = Translate(RadekLanguage & "Text01", "Zbývající čas") & ": " : InputBox2.Jednotka.Text = "0%"
                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    StandardChyba()
                Finally
                    Me.Cursor = Cursors.Default
                End Try
            Else
                ' Second tab: the connection type and resistor count come from the form rather
                ' than from settings. Unlike the first tab, an empty input exits without moving
                ' focus.
                If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Then MessageBox.Show(Translate(RadekGlobal & "Info02", "Oprav všechny chyby") & ".", Translate(RadekGlobal & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                If InputBox101.TextBox.Text = String.Empty Then Exit Sub
                Try
                    SmazatVysledky()
                    StopHledani = 0
                    SmazatStatistiku = 0
                    If InputBox101.JednotkaCombo.SelectedIndex = 0 Then
                        Pocet2 = CDbl(InputBox101.TextBox.Text) : Koeficient = 1 : TextJednotky101 = String.Empty
                    ElseIf InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                        Pocet2 = CDbl(InputBox101.TextBox.Text) : Koeficient = 1000 : TextJednotky101 = "K"
                    ElseIf InputBox101.JednotkaCombo.SelectedIndex = 2 Then
                        Pocet2 = CDbl(InputBox101.TextBox.Text) : Koeficient = 1000000 : TextJednotky101 = "M"
                    End If
                    For i = 1 To Len(CStr(Pocet2))
                        If Mid(CStr(Pocet2), i, 1) = "," Or Mid(CStr(Pocet2), i, 1) = "." Then DesetinnaMista101 = Len(CStr(Pocet2)) - i : Exit For
                    Next
                    ' The series size is 3, 6, 12 or 24 by selection. With nothing selected,
                    ' RadaEscape keeps its default of 0 when passed to OdporovaRada.
                    Select Case InputBox103.PopisVyber.SelectedIndex
                        Case 0 : RadaEscape = 3
                        Case 1 : RadaEscape = 6
                        Case 2 : RadaEscape = 12
                        Case 3 : RadaEscape = 24
                    End Select
                    OdporovaRada(RadaEscape, 101)
                    For i = 0 To List102.Items.Count - 1
                        If List102.Items(i) > Pocet2 Then PoziceTecky201 = i : Exit For
                        PoziceTecky201 = i
                    Next
                    For i = 0 To List102.Items.Count - 1
                        If List102.Items(i) < Pocet2 Then PoziceTecky202 = i Else PoziceTecky202 = i - 1 : Exit For
                    Next

                    Dim Progress2 As Double
                    ' InputBox102 chooses parallel (0) or serial (1). The text of InputBox104's
                    ' selection is passed as the resistor count, so its items are read as numbers.
                    Select Case InputBox102.PopisVyber.SelectedIndex
                        Case 0 : Progress2 = PocetKombinaciParalel(InputBox104.PopisVyber.Text, PoziceTecky201)
                        Case 1 : Progress2 = Progress2 + PocetKombinaciSerial(InputBox104.PopisVyber.Text, PoziceTecky202)
                    End Select
                    If Progress2 = 0 Then Progress2 = 1
                    Progress101.Minimum = 0 : Progress101.Maximum = Progress2 : TimeStart = GetTickCount() : Timer1.Enabled = True
                    ' InputBox104 selections 0 to 3 map to the two- to five-resistor search
                    ' routines. The parallel routines receive the upper index and the serial
                    ' routines the lower one, as on the first tab.
                    Select Case InputBox102.PopisVyber.SelectedIndex
                        Case 0
                            Select Case InputBox104.PopisVyber.SelectedIndex
                                Case 0 : DvaRezistoryParalel(2, Pocet2, PoziceTecky201, DesetinnaMista101, TextJednotky101)
                                Case 1 : TriRezistoryParalel(2, Pocet2, PoziceTecky201, DesetinnaMista101, TextJednotky101)
                                Case 2 : CtyriRezistoryParalel(2, Pocet2, PoziceTecky201, DesetinnaMista101, TextJednotky101)
                                Case 3 : PetRezistoryParalel(2, Pocet2, PoziceTecky201, DesetinnaMista101, TextJednotky101)
                            End Select
                        Case 1
                            Select Case InputBox104.PopisVyber.SelectedIndex
                                Case 0 : DvaRezistorySerial(2, Pocet2, PoziceTecky202, DesetinnaMista101, TextJednotky101)
                                Case 1 : TriRezistorySerial(2, Pocet2, PoziceTecky202, DesetinnaMista101, TextJednotky101)
                                Case 2 : CtyriRezistorySerial(2, Pocet2, PoziceTecky202, DesetinnaMista101, TextJednotky101)
                                Case 3 : PetRezistorySerial(2, Pocet2, PoziceTecky202, DesetinnaMista101, TextJednotky101)
                            End Select
                    End Select
                    Timer1.Enabled = False : Me.Cursor = Cursors.WaitCursor
                    ' The first tab's post-processing is repeated here for List103, List101 and
                    ' the InputBox105 to InputBox108 fields.
                    Dim RadaOld101 As Double = Progress101.Value
                    If List103.Items.Count > 0 Then
                        InputBox105.Popis.Text = Translate(RadekLanguage & "Text011", "Připravuji výsledky, prosím čekejte") : InputBox105.Jednotka.Text = "0%" : Progress101.Value = 0
                        System.Windows.Forms.Application.DoEvents()
                        List101.Sorting = SortOrder.None
                        For i = 0 To List103.Items.Count - 1
                            If SW = 0 Then List101.SmallImageList = ImageList1 : List101.Items.Add(String.Empty, 0) Else List101.Items.Add(List103.Items(i).Text)
                            List101.Items(i).SubItems.Add(List103.Items(i).SubItems(1).Text)
                            List101.Items(i).SubItems.Add(List103.Items(i).SubItems(2).Text)
                            List101.Items(i).SubItems.Add(List103.Items(i).SubItems(3).Text)
                            If List103.Items(i).BackColor = Color.LightGreen Then List101.Items(i).BackColor = Color.LightGreen
                        Next
                    End If
                    List101.ListViewItemSorter = New TridOdchylku
                    List101.Sorting = SortOrder.Ascending
                    With List101
                        .Columns(0).Width = -2 : .Columns(1).Width = -2
                        .Columns(2).Width = -2 : .Columns(3).Width = -2
                    End With
                    If SmazatStatistiku = 0 Then
                        InputBox106.Vysledek.Text = List102.Items.Count
                        InputBox107.Vysledek.Text = List101.Items.Count
                        InputBox108.Vysledek.Text = RadaOld101
                    End If
                    Progress101.Value = 0 : Progress101.Maximum = 0 : InputBox105.Popis.Text = Translate(RadekLanguage & "Text01", "Zbývající čas") & ": " : InputBox105.Jednotka.Text = "0%"
                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    StandardChyba()
                Finally
                    Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' The preview dialog is created per call and disposed in Finally whether or not showing it
    ''' throws.
    ''' </summary>
    Public Sub TiskNahled()
        Dim NaPrint As New PrintPreviewDialog
        Try
            NaPrint.UseAntiAlias = True
            NaPrint.Document = PrintDocument1
            NaPrint.WindowState = FormWindowState.Maximized
            NaPrint.ShowDialog()
        Catch
            StandardChyba()
        Finally
            NaPrint.Dispose()
        End Try
    End Sub
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' On OK, the page orientation chosen in the dialog is copied into tLandscape before printing.
    ''' Cancel prints nothing.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim Rezultat As DialogResult = PrintDialog1.ShowDialog()
            If Rezultat = DialogResult.OK Then tLandscape = PrintDocument1.DefaultPageSettings.Landscape : PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
End Class
