' Prints the search results of whichever tab is selected, one page per PrintPage call, saves the
' chosen tab index, counts the resistor combinations a search covers and shows an estimate of the
' remaining search time. The page handler keeps its position in form fields between calls: itm is
' the next row to print, Y the vertical cursor, X1 the header cursor and MaxColums the last column
' that fits, so each page continues where the previous one stopped. Both combination counters
' check the selected tab. On the first tab they return a running total over 2 up to N resistors,
' and on the other tab the count for exactly N. The Stop buttons set StopHledani, and the timer
' turns the active progress bar and TimeStart into a time estimate.
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

#Region "Tisk"
    ''' <summary>
    ''' Incremented once per rendered page and never reset by the code here, so it keeps counting
    ''' across print jobs.
    ''' </summary>
    Private c As Integer

    ''' <summary>
    ''' Draws one page: a header with icon and caption, the search input, the column titles, as many
    ''' result rows as fit, and a footer. It returns with HasMorePages = True when rows remain. Rows
    ''' come from List1 on TabPage1 and from List101 otherwise. When fewer than two rows are
    ''' selected, every row is printed; with two or more, only the selection is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' MarginBounds is in page units, which are hundredths of an inch by default, and all
        ' positions below are measured from it.
        Dim margins As Rectangle = e.MarginBounds
        Dim Size As SizeF
        c += 1 'napravo v titlebaru okna uvádí číslo právě vykreslované stránky
        'zde se vypisuje text vlevo nahoře na stránce(Label1.text)
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        ' The caption is vertically centred on the icon: with an icon 32 high and a font 14 high
        ' it starts at top + 16 - 7 = top + 9, and 5 units right of the icon.
        e.Graphics.DrawString(Label1.Text, tableFont, _
            Brushes.Black, margins.Left + (ModulIcon.Width) + 5, margins.Top + ((ModulIcon.Height) / 2 - tableFont.Height / 2))

        'zde se vykresluje ikona
        Dim Icon_Rectangle As New Rectangle(margins.Left, margins.Top, _
            ModulIcon.Width, ModulIcon.Height)
        ' The icon's on-screen width and height are used directly as page units for its rectangle.
        e.Graphics.DrawImage(ModulIcon.Image, Icon_Rectangle)

        'zde se vykresluje přímka u ikony
        Dim p As New Pen(Color.Black, 3)
        ' A 3-unit-thick rule 5 units below the icon spans the whole margin width.
        e.Graphics.DrawLine(p, margins.Left, margins.Top + ModulIcon.Height + 5, margins.Width + margins.Left, margins.Top + ModulIcon.Height + 5)
        ' Only this pen is created here, so only it is disposed. The later values of p are the
        ' shared Pens.Black, which must not be disposed.
        p.Dispose()
        ' Y restarts on every page, 30 units below the header rule, so each page repeats the
        ' header block before its rows.
        Y = margins.Top + ModulIcon.Height + 30


        ' Any tab not named TabPage1 prints the 101-numbered controls instead, with identical
        ' layout.
        If TabControl1.SelectedTab.Name = "TabPage1" Then

            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, _
                X1, Y)
            ' The step uses itemFont height even though the line was drawn with headerFont.
            Y += itemFont.Height + 10

            '----------------------------- Vypis do Zadane hledane hodnoty -----------------------------
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & _
                InputBox1.TextBox.Text & " " & _
                InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height + 20


            ' Column titles are drawn at X1, which advances by W1, W2 or W3 after each title. If
            ' the next column would reach pageWidth past the left margin, MaxColums is lowered to
            ' the current column and stays lowered for the following pages and rows.
            For Sloupec As Integer = 0 To MaxColums

                e.Graphics.DrawString(List1.Columns(Sloupec).Text, _
                    headerTableFont, Brushes.Black, X1, Y)


                If Sloupec = 0 Then
                    X1 += W1
                    ' Example: left margin 100, W1 = 200, W2 = 150, pageWidth 400. After column 0,
                    ' X1 = 300, and 300 + 150 = 450 < 500, so column 1 still fits.
                    If X1 + W2 >= pageWidth + margins.Left Then
                        MaxColums = Sloupec
                        Exit For
                    End If

                ElseIf Sloupec = 1 Then
                    X1 += W2
                    If X1 + W3 >= pageWidth + margins.Left Then
                        MaxColums = Sloupec
                        Exit For
                    End If

                ElseIf Sloupec = 2 Then
                    X1 += W3
                    If X1 + W4 >= pageWidth + margins.Left Then
                        MaxColums = Sloupec
                        Exit For
                    End If

                End If
            Next

            ' Skips below the title row before underlining it.
            Y += 20
            'zde se vykresluje caru přes nadpis tabulky
            p = Pens.Black
            ' The underline ends at X0 plus the widths of the columns actually printed, minus
            ' Korekce, so it matches the narrowed table.
            If MaxColums = 0 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 - Korekce, Y)
            ElseIf MaxColums = 1 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 + W2 - Korekce, Y)
            ElseIf MaxColums = 2 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 + W2 + W3 - Korekce, Y)
            ElseIf MaxColums = 3 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 + W2 + W3 + W4 - Korekce, Y)
            End If
            Y += 10

            '---------------------------Pokud jsou zvolené vyhledané hodnoty--------------------
            If List1.SelectedItems.Count < 2 Then

                ' Starting the loop from itm's current value resumes after the last row printed on
                ' the previous page. On the first page itm has to be 0.
                For itm = itm To List1.Items.Count - 1

                    Dim Polozka As String = List1.Items(itm).Text
                    e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X0, Y)


                    ' Sub-items are placed at fixed positions (X02, X03 + W3/5, X04 + 10), not at
                    ' X1, and only up to MaxColums, so columns cut from the header are also left
                    ' out of the rows.
                    For i = 1 To MaxColums
                        If i = 1 Then
                            Polozka = List1.Items(itm).SubItems(1).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X02, Y)
                        ElseIf i = 2 Then
                            Polozka = List1.Items(itm).SubItems(2).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X03 + W3 / 5, Y)
                        ElseIf i = 3 Then
                            Polozka = List1.Items(itm).SubItems(3).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X04 + 10, Y)

                        End If
                    Next

                    ' The silver separator sits 5 units under the text and has the same length as
                    ' the header underline. With MaxColums = 0 no separator is drawn.
                    If MaxColums = 1 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 2 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 3 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                    End If
                    ' Each row takes its font height plus 10 units.
                    Y += itemFont.Height + 10

                    'Zde se kontroluje jestli se již nevyčerpal tisknutlný prostor stránky.Pokud ano
                    'bude se pokračoval dalíí stránce
                    If Y >= 0.9 * (pageHeight + margins.Top) Then
                        ' The check runs after a row is drawn, so a row is never split. Example:
                        ' pageHeight 900 and top margin 100 break the page once Y reaches 0.9 *
                        ' 1000 = 900.
                        e.HasMorePages = True
                        ' Sends the next page's column titles back to the left margin.
                        X1 = PrintDocument1.DefaultPageSettings.Margins.Left 'vrácení se na začátek(vlevo nahoře)
                        'zde se vykresluje dole do překladu přímka
                        p = Pens.Black
                        ' The footer rule lies 28 units above the bottom margin, and the footer
                        ' text 22 units above it.
                        e.Graphics.DrawLine(p, margins.Left, margins.Top + margins.Height - 28, margins.Width + margins.Left, margins.Top + margins.Height - 28)
                        'Zde se dole na stránce vypisuje procedure s logem programu v levé dolní části
                        Size = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, margins.Width)
                        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, _
                            margins.Left, margins.Top + margins.Height - 22)
                        'Zde se dole na stránce vypisuje procedure s copyrightem programu v pravé dolní části
                        Size = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, margins.Width)
                        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, _
                            margins.Width + margins.Left - Size.Width, margins.Top + margins.Height - 22)

                        ' itm still points at the row just drawn, because Exit Sub leaves the loop
                        ' without stepping it. The increment makes the next page start with the
                        ' following row.
                        itm += 1
                        Exit Sub 'aby ddouševče nemohlo jít dál
                    End If
                Next

            Else
                '-------------------Pokud jsou vybrané jen nějc hodnoty----------------
                For itm = itm To List1.SelectedItems.Count - 1

                    ' Here itm indexes the selection, not the full list, so rows print in
                    ' selection order.
                    Dim Polozka As String = List1.SelectedItems(itm).Text
                    e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X0, Y)
                    For i = 1 To MaxColums
                        If i = 1 Then
                            Polozka = List1.SelectedItems(itm).SubItems(1).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X02, Y)
                        ElseIf i = 2 Then
                            Polozka = List1.SelectedItems(itm).SubItems(2).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X03 + W3 / 5, Y)
                        ElseIf i = 3 Then
                            Polozka = List1.SelectedItems(itm).SubItems(3).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X04 + 10, Y)

                        End If
                    Next

                    If MaxColums = 1 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 2 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 3 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                    End If
                    Y += itemFont.Height + 10

                    'Zde se kontroluje jestli se již nevyčerpal tisknutlný prostor stránky.Pokud ano
                    'bude se pokračoval dalíí stránce
                    If Y >= 0.9 * (pageHeight + margins.Top) Then
                        ' Same page break as in the all-rows branch, and itm is stepped the same
                        ' way.
                        e.HasMorePages = True
                        X1 = PrintDocument1.DefaultPageSettings.Margins.Left 'vrácení se na začátek(vlevo nahoře)
                        'zde se vykresluje dole do překladu přímka
                        p = Pens.Black
                        e.Graphics.DrawLine(p, margins.Left, margins.Top + margins.Height - 28, margins.Width + margins.Left, margins.Top + margins.Height - 28)
                        'Zde se dole na stránce vypisuje procedure s logem programu v levé dolní části
                        Size = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, margins.Width)
                        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, _
                            margins.Left, margins.Top + margins.Height - 22)
                        'Zde se dole na stránce vypisuje procedure s copyrightem programu v pravé dolní části
                        Size = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, margins.Width)
                        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, _
                            margins.Width + margins.Left - Size.Width, margins.Top + margins.Height - 22)

                        itm += 1
                        Exit Sub 'aby ddouševče nemohlo jít dál
                    End If

                Next
            End If

        Else

            ' Second-tab header. From here on, the layout mirrors the TabPage1 branch for List101
            ' and InputBox101.
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, _
                X1, Y)
            Y += itemFont.Height + 10

            '----------------------------- Vypis do Zadane hledane hodnoty -----------------------------
            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & _
                InputBox101.TextBox.Text & " " & _
                InputBox101.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height + 20


            ' Uses the same widths and the same shared MaxColums, so narrowing on one tab also
            ' limits later pages of the other.
            For Sloupec As Integer = 0 To MaxColums

                e.Graphics.DrawString(List101.Columns(Sloupec).Text, _
                    headerTableFont, Brushes.Black, X1, Y)


                If Sloupec = 0 Then
                    X1 += W1
                    If X1 + W2 >= pageWidth + margins.Left Then
                        MaxColums = Sloupec
                        Exit For
                    End If

                ElseIf Sloupec = 1 Then
                    X1 += W2
                    If X1 + W3 >= pageWidth + margins.Left Then
                        MaxColums = Sloupec
                        Exit For
                    End If

                ElseIf Sloupec = 2 Then
                    X1 += W3
                    If X1 + W4 >= pageWidth + margins.Left Then
                        MaxColums = Sloupec
                        Exit For
                    End If

                End If
            Next

            Y += 20
            'zde se vykresluje caru přes nadpis tabulky
            p = Pens.Black
            If MaxColums = 0 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 - Korekce, Y)
            ElseIf MaxColums = 1 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 + W2 - Korekce, Y)
            ElseIf MaxColums = 2 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 + W2 + W3 - Korekce, Y)
            ElseIf MaxColums = 3 Then
                e.Graphics.DrawLine(p, margins.Left, Y, X0 + W1 + W2 + W3 + W4 - Korekce, Y)
            End If
            Y += 10

            '---------------------------Pokud jsou zvolené vyhledané hodnoty--------------------
            If List101.SelectedItems.Count < 2 Then

                ' Resumes from itm exactly as in the TabPage1 branch.
                For itm = itm To List101.Items.Count - 1

                    Dim Polozka As String = List101.Items(itm).Text
                    e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X0, Y)


                    For i = 1 To MaxColums
                        If i = 1 Then
                            Polozka = List101.Items(itm).SubItems(1).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X02, Y)
                        ElseIf i = 2 Then
                            Polozka = List101.Items(itm).SubItems(2).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X03 + W3 / 5, Y)
                        ElseIf i = 3 Then
                            Polozka = List101.Items(itm).SubItems(3).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X04 + 10, Y)

                        End If
                    Next

                    If MaxColums = 1 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 2 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 3 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                    End If
                    Y += itemFont.Height + 10

                    'Zde se kontroluje jestli se již nevyčerpal tisknutlný prostor stránky.Pokud ano
                    'bude se pokračoval dalíí stránce
                    If Y >= 0.9 * (pageHeight + margins.Top) Then
                        ' Page break for the second tab's full list. The footer and itm handling
                        ' are the same as above.
                        e.HasMorePages = True
                        X1 = PrintDocument1.DefaultPageSettings.Margins.Left 'vrácení se na začátek(vlevo nahoře)
                        'zde se vykresluje dole do překladu přímka
                        p = Pens.Black
                        e.Graphics.DrawLine(p, margins.Left, margins.Top + margins.Height - 28, margins.Width + margins.Left, margins.Top + margins.Height - 28)
                        'Zde se dole na stránce vypisuje procedure s logem programu v levé dolní části
                        Size = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, margins.Width)
                        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, _
                            margins.Left, margins.Top + margins.Height - 22)
                        'Zde se dole na stránce vypisuje procedure s copyrightem programu v pravé dolní části
                        Size = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, margins.Width)
                        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, _
                            margins.Width + margins.Left - Size.Width, margins.Top + margins.Height - 22)

                        itm += 1
                        Exit Sub 'aby ddouševče nemohlo jít dál
                    End If
                Next

            Else
                '-------------------Pokud jsou vybrané jen nějc hodnoty----------------
                For itm = itm To List101.SelectedItems.Count - 1

                    ' Selection-only printing for the second tab.
                    Dim Polozka As String = List101.SelectedItems(itm).Text
                    e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X0, Y)
                    For i = 1 To MaxColums
                        If i = 1 Then
                            Polozka = List101.SelectedItems(itm).SubItems(1).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X02, Y)
                        ElseIf i = 2 Then
                            Polozka = List101.SelectedItems(itm).SubItems(2).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X03 + W3 / 5, Y)
                        ElseIf i = 3 Then
                            Polozka = List101.SelectedItems(itm).SubItems(3).Text
                            e.Graphics.DrawString(Polozka, itemFont, Brushes.Black, _
                                X04 + 10, Y)

                        End If
                    Next

                    If MaxColums = 1 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 2 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 3 Then
                        e.Graphics.DrawLine(System.Drawing.Pens.Silver, margins.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                    End If
                    Y += itemFont.Height + 10

                    'Zde se kontroluje jestli se již nevyčerpal tisknutlný prostor stránky.Pokud ano
                    'bude se pokračoval dalíí stránce
                    If Y >= 0.9 * (pageHeight + margins.Top) Then
                        ' Page break for the second tab's selection.
                        e.HasMorePages = True
                        X1 = PrintDocument1.DefaultPageSettings.Margins.Left 'vrácení se na začátek(vlevo nahoře)
                        'zde se vykresluje dole do překladu přímka
                        p = Pens.Black
                        e.Graphics.DrawLine(p, margins.Left, margins.Top + margins.Height - 28, margins.Width + margins.Left, margins.Top + margins.Height - 28)
                        'Zde se dole na stránce vypisuje procedure s logem programu v levé dolní části
                        Size = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, margins.Width)
                        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, _
                            margins.Left, margins.Top + margins.Height - 22)
                        'Zde se dole na stránce vypisuje procedure s copyrightem programu v pravé dolní části
                        Size = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, margins.Width)
                        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, _
                            margins.Width + margins.Left - Size.Width, margins.Top + margins.Height - 22)

                        itm += 1
                        Exit Sub 'aby ddouševče nemohlo jít dál
                    End If

                Next

            End If

        End If
        ' This footer is reached only on the final page, because every page break draws its own
        ' footer and returns early.
        p = Pens.Black
        'zde se vykresluje dole do překladu přímka
        e.Graphics.DrawLine(p, margins.Left, margins.Top + margins.Height - 28, margins.Width + margins.Left, margins.Top + margins.Height - 28)
        'Zde se dole na stránce vypisuje procedure s logem programu v levé dolní části
        Size = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, margins.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, _
            margins.Left, margins.Top + margins.Height - 22)
        'Zde se dole na stránce vypisuje procedure s copyrightem programu v pravé dolní části
        Size = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, margins.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, _
            margins.Width + margins.Left - Size.Width, margins.Top + margins.Height - 22)

        ' After a full loop, itm equals the row count, so it ends one past that. Nothing here sets
        ' it back to 0 for a later job.
        itm += 1
        ' Ends the job. Any earlier True from this call was set only on paths that returned before
        ' this point.
        e.HasMorePages = False

    End Sub
#End Region

#Region "Zapis_nastaveni"

    ''' <summary>
    ''' Remembers the selected tab so it can be read back as a setting.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected

        ' SaveSetting writes the value as a string under the VB program settings registry key,
        ' with "Setting\Ostatni_Hledani" as the application name.
        SaveSetting("Setting\Ostatni_Hledani", "TabPage", e.TabPageIndex.ToString())

    End Sub


#End Region


#Region "Vypocet počtu kombinací Střídavé řazení Paralel"

    ''' <summary>
    ''' Counts combinations with repetition, C(n + k - 1, k), where n = List2 (or List102) item
    ''' count minus MinIndex and k is the number of resistors. The products are computed in Double,
    ''' so large counts do not overflow integers.
    ''' </summary>
    Private Function PocetKombinaciParalel(ByVal PocetRezistoru As Byte, ByVal MinIndex As Integer) As Double
        Dim A(5) As Double
        Dim m As Double
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            'Střídavé řazení
            m = List2.Items.Count - MinIndex + 2 - 1
            A(2) = m * (m - 1) / 2
            m = List2.Items.Count - MinIndex + 3 - 1
            ' Continuing the example, m = 5 gives A(3) = 5*4*3/6 = 10.
            A(3) = m * (m - 1) * (m - 2) / (2 * 3)
            m = List2.Items.Count - MinIndex + 4 - 1
            A(4) = m * (m - 1) * (m - 2) * (m - 3) / (2 * 3 * 4)
            m = List2.Items.Count - MinIndex + 5 - 1
            A(5) = m * (m - 1) * (m - 2) * (m - 3) * (m - 4) / (2 * 3 * 4 * 5)

            ' On TabPage1 the result is cumulative. Any PocetRezistoru other than 2, 3 or 4 falls
            ' through to the sum up to 5, so with n = 3 and 3 resistors the result is 6 + 10 = 16.
            If PocetRezistoru = 2 Then
                Return A(2)
            ElseIf PocetRezistoru = 3 Then
                Return A(2) + A(3)
            ElseIf PocetRezistoru = 4 Then
                Return A(2) + A(3) + A(4)
            Else
                Return A(2) + A(3) + A(4) + A(5)
            End If
        Else
            m = List102.Items.Count - MinIndex + 2 - 1
            A(2) = m * (m - 1) / 2
            m = List102.Items.Count - MinIndex + 3 - 1
            A(3) = m * (m - 1) * (m - 2) / (2 * 3)
            m = List102.Items.Count - MinIndex + 4 - 1
            A(4) = m * (m - 1) * (m - 2) * (m - 3) / (2 * 3 * 4)
            m = List102.Items.Count - MinIndex + 5 - 1
            A(5) = m * (m - 1) * (m - 2) * (m - 3) * (m - 4) / (2 * 3 * 4 * 5)

            ' On the other tab only the count for exactly that many resistors is returned, and
            ' values other than 2 to 4 again give the 5-resistor count.
            If PocetRezistoru = 2 Then
                Return A(2)
            ElseIf PocetRezistoru = 3 Then
                Return A(3)
            ElseIf PocetRezistoru = 4 Then
                Return A(4)
            Else
                Return A(5)
            End If
        End If
    End Function
#End Region

#Region "Vypocet počtu kombinací Střídavé řazení Serial"
    ''' <summary>
    ''' Same combination count as the parallel version, but n = MaxIndex + 1, so indexes 0 to
    ''' MaxIndex are the candidates. The list contents are not read.
    ''' </summary>
    Private Function PocetKombinaciSerial(ByVal PocetRezistoru As Byte, ByVal MaxIndex As Integer) As Double
        Dim A(5) As Double
        Dim m As Double


        ' Example: MaxIndex 2 gives n = 3 and m = 4, so A(2) = 6. Then A(3) = 10, A(4) = C(6,4) =
        ' 15 and A(5) = C(7,5) = 21.
        m = MaxIndex + 1 + 2 - 1
        A(2) = m * (m - 1) / 2
        m = MaxIndex + 1 + 3 - 1
        A(3) = m * (m - 1) * (m - 2) / (2 * 3)
        m = MaxIndex + 1 + 4 - 1
        A(4) = m * (m - 1) * (m - 2) * (m - 3) / (2 * 3 * 4)
        m = MaxIndex + 1 + 5 - 1
        A(5) = m * (m - 1) * (m - 2) * (m - 3) * (m - 4) / (2 * 3 * 4 * 5)
        ' The tab decides between the running total (TabPage1) and the single count, as in
        ' PocetKombinaciParalel.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            If PocetRezistoru = 2 Then
                Return A(2)
            ElseIf PocetRezistoru = 3 Then
                Return A(2) + A(3)
            ElseIf PocetRezistoru = 4 Then
                Return A(2) + A(3) + A(4)
            Else
                Return A(2) + A(3) + A(4) + A(5)
            End If
        Else
            ' Any PocetRezistoru other than 2 to 4 returns A(5).
            If PocetRezistoru = 2 Then
                Return A(2)
            ElseIf PocetRezistoru = 3 Then
                Return A(3)
            ElseIf PocetRezistoru = 4 Then
                Return A(4)
            Else
                Return A(5)
            End If

        End If

    End Function
#End Region

    'Tlačítko Storno ukončí běžící hledání; smyčky hledání skončí na StopHledani = 1 a výsledky ponechají
    Private Sub Stop1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stop1.Click, Stop101.Click
        ' Both tabs' Stop buttons share this handler and the single StopHledani flag.
        StopHledani = 1
    End Sub

    'Zbývající čas hledání odhadnutý z dosavadní rychlosti postupu
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' An enabled Stop1 selects the first tab's progress bar and time box, and otherwise the
        ' 101 ones. IIf evaluates both arguments, so both controls must exist.
        Dim Prubeh As ProgressBar = IIf(Stop1.Enabled, Progress1, Progress101)
        Dim Cas As InputBox = IIf(Stop1.Enabled, InputBox2, InputBox105)
        ' With no progress yet, the rate is unknown, and the division below would be by zero.
        If Prubeh.Value = 0 Then Exit Sub
        ' Remaining seconds = elapsed seconds * (steps left / steps done). Example: 30000 ms
        ' elapsed, Value 25 and Maximum 100 give 30 * 75 / 25 = 90 s. CInt rounds the result.
        Dim Zbyva As Integer = CInt((GetTickCount() - TimeStart) / 1000 * (Prubeh.Maximum - Prubeh.Value) / Prubeh.Value)
        Dim Den, Hodina, Minuta, Sekunda As Integer
        ' The remaining seconds are split into day, hour, minute and second parts, which are
        ' printed next.
        PrevTime(Zbyva, Den, Hodina, Minuta, Sekunda)
        ' The caption is built from a translation key prefixed by Language with the Czech text
        ' passed alongside. Days appear only when above zero, while hours, minutes and seconds are
        ' always shown.
        Cas.Popis.Text = Translate(Language & "/Ostatni_Hledani/Text01", "Zbývající čas") & ": " _
        & IIf(Den > 0, Den & " d ", "") & Hodina & " h " & Minuta & " min " & Sekunda & " s"
    End Sub

End Class
