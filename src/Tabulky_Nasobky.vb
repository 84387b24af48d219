' Shows a table of metric unit prefixes (symbol, name, multiplier in words, decimal value) in a
' list view and prints it. On load the form sets its icon and fills the list with twelve rows,
' from atto to exa. Preview, direct print and the print dialog all drive the same PrintDocument.
' BeginPrint sets margins, turns the list view's on-screen column widths into printed widths and
' x-positions, and rewinds the row index. Each PrintPage call then draws a header, as many columns
' as fit, rows until the page is about 90% full, and a footer. The class fields carry layout and
' the next row from BeginPrint into every later PrintPage call.
Option Explicit On
Public Class Tabulky_Nasobky

#Region " Tisk "

    ' --- Instance procedure --- '

    Public Sub TiskNahled()

        ' Opening the preview runs BeginPrint and then PrintPage for each page. The dialog is
        ' disposed in Finally, so it is released even when ShowDialog throws; any error goes to
        ' StandardChyba.
        Dim PreviewDlg As New PrintPreviewDialog
        Try
            PreviewDlg.UseAntiAlias = True
            PreviewDlg.Document = PrintDocument1
            PreviewDlg.WindowState = FormWindowState.Maximized
            PreviewDlg.ShowDialog()

        Catch
            StandardChyba()
        Finally
            PreviewDlg.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight away with the document's current page settings and shows no dialog; errors
    ''' go to StandardChyba.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Prints only when the user confirms with OK. Cancel leaves the document untouched.
    ''' </summary>
    Public Sub TiskMenu()
        Try

            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1

            Dim Result As DialogResult = PrintDialog1.ShowDialog()

            If Result = DialogResult.OK Then

                ' Records the orientation chosen in the dialog before the job starts; BeginPrint
                ' reads the same setting to swap page width and height.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape

                PrintDocument1.Print()
            End If

        Catch
            StandardChyba()
        End Try
    End Sub


#End Region

#Region " Nastavení okna a nahrání dat "

    ''' <summary>
    ''' Fills the list one row at a time, so the hard-coded Items(n) indices only line up when the
    ''' list starts empty. Each label passes Translate a key under Path and a Czech fallback text;
    ''' symbols and values are fixed.
    ''' </summary>
    Private Sub NahrajList()

        ' Key prefix shared by every translated label in this table, built from the current
        ' Language.
        Dim Path As String = Language & "/Tab_Nasobky/"

        TabPage1.Text = Translate(Path & "TabPage", "Násobky jednotek")

        With ListView1
            .Columns(0).Text = String.Empty
            .Columns(1).Text = Translate(Path & "Column01", "Značka")
            .Columns(2).Text = Translate(Path & "Column02", "Název")
            .Columns(3).Text = Translate(Path & "Column03", "Násobek")
            .Columns(4).Text = Translate(Path & "Column04", "Format")
            .Columns(5).Text = String.Empty

            .Items.Add("")
            .Items(0).SubItems.Add("a")
            .Items(0).SubItems.Add(Translate(Path & "Row0002", "atto"))
            .Items(0).SubItems.Add(Translate(Path & "Row0003", "triliontina"))
            ' Values are display text only and are never parsed. They use a comma as the decimal
            ' separator whatever the locale.
            .Items(0).SubItems.Add("0,000000000000000001")

            .Items.Add("")
            .Items(1).SubItems.Add("f")
            .Items(1).SubItems.Add(Translate(Path & "Row0102", "femto"))
            .Items(1).SubItems.Add(Translate(Path & "Row0103", "biliardtina"))
            .Items(1).SubItems.Add("0,000000000000001")

            .Items.Add("")
            .Items(2).SubItems.Add("p")
            .Items(2).SubItems.Add(Translate(Path & "Row0202", "piko"))
            .Items(2).SubItems.Add(Translate(Path & "Row0203", "biliontina"))
            .Items(2).SubItems.Add("0,000000000001")

            .Items.Add("")
            .Items(3).SubItems.Add("n")
            .Items(3).SubItems.Add(Translate(Path & "Row0302", "nano"))
            .Items(3).SubItems.Add(Translate(Path & "Row0303", "miliardtina"))
            .Items(3).SubItems.Add("0,000000001")

            .Items.Add("")
            .Items(4).SubItems.Add("μ")
            .Items(4).SubItems.Add(Translate(Path & "Row0402", "mikro"))
            .Items(4).SubItems.Add(Translate(Path & "Row0403", "miliontina"))
            .Items(4).SubItems.Add("0,000001")

            .Items.Add("")
            .Items(5).SubItems.Add("m")
            .Items(5).SubItems.Add(Translate(Path & "Row0502", "mili"))
            .Items(5).SubItems.Add(Translate(Path & "Row0503", "tisícina"))
            .Items(5).SubItems.Add("0,001")

            .Items.Add("")
            .Items(6).SubItems.Add("K")
            .Items(6).SubItems.Add(Translate(Path & "Row0602", "Kilo"))
            .Items(6).SubItems.Add(Translate(Path & "Row0603", "tisící násobek"))
            .Items(6).SubItems.Add("1000")

            .Items.Add("")
            .Items(7).SubItems.Add("M")
            .Items(7).SubItems.Add(Translate(Path & "Row0702", "Mega"))
            .Items(7).SubItems.Add(Translate(Path & "Row0703", "miliontý násobek"))
            .Items(7).SubItems.Add("1000000")

            .Items.Add("")
            .Items(8).SubItems.Add("G")
            .Items(8).SubItems.Add(Translate(Path & "Row0802", "Giga"))
            .Items(8).SubItems.Add(Translate(Path & "Row0803", "miliardový násobek"))
            .Items(8).SubItems.Add("1000000000")

            .Items.Add("")
            .Items(9).SubItems.Add("T")
            .Items(9).SubItems.Add(Translate(Path & "Row0902", "Tera"))
            .Items(9).SubItems.Add(Translate(Path & "Row0903", "biliontý násobek"))
            .Items(9).SubItems.Add("1000000000000")

            .Items.Add("")
            .Items(10).SubItems.Add("P")
            .Items(10).SubItems.Add(Translate(Path & "Row1002", "Peta"))
            .Items(10).SubItems.Add(Translate(Path & "Row1003", "biliardový násobek"))
            .Items(10).SubItems.Add("1000000000000000")

            .Items.Add("")
            .Items(11).SubItems.Add("E")
            .Items(11).SubItems.Add(Translate(Path & "Row1102", "Exa"))
            .Items(11).SubItems.Add(Translate(Path & "Row1103", "triliontý násobek"))
            .Items(11).SubItems.Add("1000000000000000000")

            ' Columns 0 and 5 get width 0, which hides them. The others get -2, which lets the
            ' list view size them automatically. BeginPrint scales these resulting widths, so they
            ' decide the printed layout.
            .Columns(0).Width = 0
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = -2
            .Columns(4).Width = -2
            .Columns(5).Width = 0

        End With

    End Sub

    ''' <summary>
    ''' Sets the heading icon from image 12 of the main window's image list, then fills the list;
    ''' PrintPage later draws this same image.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(12)

        NahrajList()

    End Sub

#End Region

#Region " Tisk "

    ''' <summary>
    ''' Written by TiskMenu.
    ''' </summary>
    Private tLandscape As Boolean = True
    ''' <summary>
    ''' Number of table columns printed. BeginPrint resets it to 4, and PrintPage may lower it when
    ''' the next column would pass the right edge.
    ''' </summary>
    Private MaxColums As Integer
    Private pageWidth As Integer
    Private pageHeight As Integer

    ''' <summary>
    ''' X1 is the running x-position of header cells and is reset for each new page. X0 and X01 to
    ''' X04 are the fixed left edges of the row cells.
    ''' </summary>
    Private X, X0, X01, X02, X03, X04 As Integer
    Private X1, X11, X2 As Integer
    Private W0, W1, W2, W3, W4 As Integer
    Private Y As Integer

    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Bold)
    Private itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' Padding added to each printed column width. It is subtracted again at the end of rules so
    ''' lines stop short of the last column's padding.
    ''' </summary>
    Private Korekce As Byte = 10

    ''' <summary>
    ''' Index of the next list row to print, kept across PrintPage calls so a new page continues
    ''' where the last one stopped.
    ''' </summary>
    Private itm As Integer

    ''' <summary>
    ''' Runs once per job, before the first page. Each printed width is the list width times 1.4
    ''' plus Korekce; a 60-unit column gives 60*1.4+10 = 94. The column edges are the running sums
    ''' of those widths, starting from the left margin.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        With PrintDocument1.DefaultPageSettings

            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom

            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            MaxColums = 4
            X1 = .Margins.Left
            W1 = ListView1.Columns(1).Width * 1.4 + Korekce
            W2 = ListView1.Columns(2).Width * 1.4 + Korekce
            W3 = ListView1.Columns(3).Width * 1.4 + Korekce
            W4 = ListView1.Columns(4).Width * 1.4 + Korekce

            X0 = .Margins.Left
            X01 = X1
            X02 = X1 + W1
            X03 = X1 + W1 + W2
            X04 = X1 + W1 + W2 + W3

        End With

        ' PaperSize is measured in portrait, so landscape swaps height and width for the printable
        ' area. The widths and x-positions come out the same as above.
        If PrintDocument1.DefaultPageSettings.Landscape Then

            With PrintDocument1.DefaultPageSettings

                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                X1 = .Margins.Left
                W1 = ListView1.Columns(1).Width * 1.4 + Korekce
                W2 = ListView1.Columns(2).Width * 1.4 + Korekce
                W3 = ListView1.Columns(3).Width * 1.4 + Korekce
                W4 = ListView1.Columns(4).Width * 1.4 + Korekce

                X0 = .Margins.Left
                X01 = X1
                X02 = X1 + W1
                X03 = X1 + W1 + W2
                X04 = X1 + W1 + W2 + W3

            End With

        End If

        ' Without this rewind, a second print or preview would start after the last row and print
        ' an empty table.
        itm = 0

    End Sub

    ''' <summary>
    ''' Draws one page. Returning with HasMorePages still True makes the framework call this again
    ''' for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        With e.MarginBounds

            ' Increments on every page rendered; BeginPrint does not reset it.
            v += 1

            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            ' Centres the title vertically on the icon. For example, a 32-unit icon and a 16-unit
            ' font place the text at Top+8.
            e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, .Left + ModulIcon.Width + 5, .Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))

            Dim rect As New Rectangle(.Left, .Top, ModulIcon.Width, ModulIcon.Height)
            e.Graphics.DrawImage(ModulIcon.Image, rect)

            Dim myP As New Pen(Color.Black, 3)
            e.Graphics.DrawLine(myP, .Left, .Top + ModulIcon.Height + 5, .Width + .Left, .Top + ModulIcon.Height + 5)

            Y = .Top + ModulIcon.Height + 30

            Dim rozmit As SizeF

            ' The table is drawn only when the first tab is selected. Otherwise the page holds
            ' just the title and icon, and HasMorePages ends False.
            If TabControl1.SelectedTab.Name = "TabPage1" Then

                ' After each header cell, X1 moves past that column. If the next column would end
                ' at or beyond the right margin, the loop stops and MaxColums is cut to the
                ' columns already drawn. Example: with Left 100, pageWidth 600, W1 94, W2 200, W3
                ' 250 and W4 150, X1 reaches 644 after column 3. Since 644+150 >= 700, MaxColums
                ' becomes 3.
                For idx As Integer = 1 To MaxColums

                    e.Graphics.DrawString(ListView1.Columns(idx).Text, headerFont, Brushes.Black, X1, Y)

                    If idx = 1 Then
                        X1 += W1
                        If X1 + W2 >= pageWidth + .Left Then
                            MaxColums = idx
                            Exit For
                        End If

                    ElseIf idx = 2 Then
                        X1 += W2
                        If X1 + W3 >= pageWidth + .Left Then
                            MaxColums = idx
                            Exit For
                        End If

                    ElseIf idx = 3 Then
                        X1 += W3
                        If X1 + W4 >= pageWidth + .Left Then
                            MaxColums = idx
                            Exit For
                        End If

                    End If

                Next

                Y += 20

                myP.Dispose()
                myP = New Pen(Color.Black, 1)

                ' The header rule spans only the printed columns, ending Korekce short of the last
                ' one's padded edge.
                If MaxColums = 1 Then
                    e.Graphics.DrawLine(myP, .Left, Y, X0 + W1 - Korekce, Y)

                ElseIf MaxColums = 2 Then
                    e.Graphics.DrawLine(myP, .Left, Y, X0 + W1 + W2 - Korekce, Y)

                ElseIf MaxColums = 3 Then
                    e.Graphics.DrawLine(myP, .Left, Y, X0 + W1 + W2 + W3 - Korekce, Y)

                ElseIf MaxColums = 4 Then
                    e.Graphics.DrawLine(myP, .Left, Y, X0 + W1 + W2 + W3 + W4 - Korekce, Y)

                End If

                Y += 10

                While itm < ListView1.Items.Count

                    Dim TextRadky As String = ListView1.Items(itm).Text
                    ' Prints the item text of hidden column 0 at the left margin.
                    e.Graphics.DrawString(TextRadky, itemFont, Brushes.Black, X0, Y)

                    For colm As Integer = 1 To MaxColums

                        If colm = 1 Then
                            TextRadky = ListView1.Items(itm).SubItems(1).Text
                            ' The symbol column is indented 25 units from its edge.
                            e.Graphics.DrawString(TextRadky, itemFont, Brushes.Black, X01 + 25, Y)

                        ElseIf colm = 2 Then
                            TextRadky = ListView1.Items(itm).SubItems(2).Text
                            e.Graphics.DrawString(TextRadky, itemFont, Brushes.Black, X02, Y)

                        ElseIf colm = 3 Then
                            TextRadky = ListView1.Items(itm).SubItems(3).Text
                            e.Graphics.DrawString(TextRadky, itemFont, Brushes.Black, X03, Y)

                        ElseIf colm = 4 Then
                            TextRadky = ListView1.Items(itm).SubItems(4).Text
                            e.Graphics.DrawString(TextRadky, itemFont, Brushes.Black, X04, Y)

                        End If

                    Next

                    ' Light separator 5 units below each row's text, with the same span as the
                    ' header rule.
                    If MaxColums = 1 Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 2 Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 3 Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 4 Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                    End If

                    ' Each row advances by the font height plus 10; a 16-unit font gives 26 per
                    ' row.
                    Y += itemFont.Height + 10

                    ' The break comes at 90% of the bottom margin's y-position. For example, with
                    ' Top 50 and pageHeight 1000, the page breaks once Y reaches 945. The current
                    ' row is already drawn, so itm moves past it before returning.
                    If Y >= (pageHeight + .Top) * 0.9 Then

                        e.HasMorePages = True

                        ' Header cells on the next page must start again from the left margin.
                        X1 = PrintDocument1.DefaultPageSettings.Margins.Left

                        myP.Dispose()
                        myP = New Pen(Color.Black, 1)
                        e.Graphics.DrawLine(myP, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)

                        rozmit = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, .Width)
                        e.Graphics.DrawString(AppProductName & " " & AppVerze, _
                                              itemFont, _
                                              Brushes.Black, .Left, .Top + .Height - 22)

                        rozmit = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
                        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, (.Width + .Left) - rozmit.Width, .Top + .Height - 22)

                        myP.Dispose()
                        itm += 1
                        Exit Sub

                    End If
                    itm += 1

                End While

                myP.Dispose()
                myP = New Pen(Color.Black, 1)
                e.Graphics.DrawLine(myP, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)

                rozmit = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, .Width)
                e.Graphics.DrawString(AppProductName & " " & AppVerze, _
                                      itemFont, _
                                      Brushes.Black, .Left, .Top + .Height - 22)

                rozmit = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
                e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, (.Width + .Left) - rozmit.Width, .Top + .Height - 22)

                itm += 1

            End If

            myP.Dispose()

        End With

        ' Reached only after the last row or when the table tab is not selected, so the job ends
        ' here.
        e.HasMorePages = False

    End Sub

#End Region

#Region "test tisku"

    Private v As Integer

#End Region


End Class
