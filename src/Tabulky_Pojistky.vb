''' <summary>
''' Shows a translated, fixed table of nine rows in ListView1 and prints it through PrintDocument1,
''' either directly, after a print dialog, or in a maximized preview. BeginPrint turns the on-screen
''' column widths into page positions in the shared X/W fields and resets the row cursor itm.
''' PrintPage then draws the title, a header row, the data rows and a footer, resuming at itm on
''' each new page. MaxColums, X1 and Y are class fields reused across pages, so BeginPrint must run
''' before the first page of each job, which PrintDocument does on its own.
''' </summary>
Public Class Tabulky_Pojistky
    Dim pageWidth, pageHeight As Integer
    Private tLandscape As Boolean = True

    Dim MaxColums As Integer
    Dim X, X0, X01, X02, X03, X04, X05, X06, X1, X11, X2, W0, W1, W2, W3, W4, W5, W6, Y As Integer

    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold)
    Dim itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' Extra space added to every scaled column width and to the first-column text offset in
    ''' BeginPrint.
    ''' </summary>
    Dim Korekce As Byte = 10

    ''' <summary>
    ''' Any exception goes to StandardChyba, and the Finally block disposes the dialog whether or
    ''' not ShowDialog succeeded.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PrintPreview As New PrintPreviewDialog
        Try
            PrintPreview.UseAntiAlias = True
            PrintPreview.Document = PrintDocument1
            PrintPreview.WindowState = FormWindowState.Maximized

            PrintPreview.ShowDialog()

        Catch
            StandardChyba()
        Finally
            PrintPreview.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints right away with the page settings already on PrintDocument1, with no dialog.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Printing only happens when the user confirms; the chosen orientation is copied into
    ''' tLandscape first.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim dr As DialogResult = PrintDialog1.ShowDialog()

            If dr = DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Column titles come from Translate using the key prefix Language &amp; "/Tab_Pojistky/", with
    ''' the second argument as the fallback text.
    ''' </summary>
    Private Sub NahrajList()
        Dim Text As String = Language & "/Tab_Pojistky/"
        TabPage1.Text = Translate(Text & "TabPage", "Maximální proud") & " [A]"

        With ListView1
            ' Columns 0 and 4 get empty titles here and a width of 0 below, so only columns 1 to 3
            ' are visible and printed.
            .Columns(0).Text = String.Empty
            .Columns(1).Text = Translate(Text & "Column01", "Jmenovitý proud pojistky") & " [A]"
            .Columns(2).Text = Translate(Text & "Column02", "Přetaví se do 1 hodiny")
            .Columns(3).Text = Translate(Text & "Column03", "Přetaví se do 10 sekund")
            .Columns(4).Text = String.Empty

            ' Each row has empty item text, and its three values go into SubItems 1 to 3, which
            ' PrintPage reads by those indexes. The values are strings with a decimal comma, so
            ' they are never parsed as numbers.
            .Items.Add("") : .Items(0).SubItems.Add("0,1") : .Items(0).SubItems.Add("0,21") : .Items(0).SubItems.Add("0,28")
            .Items.Add("") : .Items(1).SubItems.Add("0,16") : .Items(1).SubItems.Add("0,34") : .Items(1).SubItems.Add("0,5")
            .Items.Add("") : .Items(2).SubItems.Add("0,25") : .Items(2).SubItems.Add("0,52") : .Items(2).SubItems.Add("0,77")
            .Items.Add("") : .Items(3).SubItems.Add("0,4") : .Items(3).SubItems.Add("0,84") : .Items(3).SubItems.Add("1,1")
            .Items.Add("") : .Items(4).SubItems.Add("0,6") : .Items(4).SubItems.Add("1,2") : .Items(4).SubItems.Add("1,64")
            .Items.Add("") : .Items(5).SubItems.Add("1,0") : .Items(5).SubItems.Add("2,1") : .Items(5).SubItems.Add("2,75")
            .Items.Add("") : .Items(6).SubItems.Add("1,6") : .Items(6).SubItems.Add("3,35") : .Items(6).SubItems.Add("4,96")
            .Items.Add("") : .Items(7).SubItems.Add("2,5") : .Items(7).SubItems.Add("5,2") : .Items(7).SubItems.Add("7,75")
            .Items.Add("") : .Items(8).SubItems.Add("4,0") : .Items(8).SubItems.Add("8,4") : .Items(8).SubItems.Add("11,0")

            .Columns(0).Width = 0
            ' A width of -2 makes the ListView size the column to fit its header text, and
            ' BeginPrint scales these resulting widths.
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = -2
            .Columns(4).Width = 0
        End With
    End Sub

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The icon has to be set before printing, because PrintPage uses its size to place the
        ' title and the first rule.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(8)
        NahrajList()
    End Sub

    ''' <summary>
    ''' Runs once per print job, before the first PrintPage call, so positions, widths and the row
    ''' cursor are fresh for each job.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        'Document name
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        ' nové okraje
        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom

            ' Printable area in hundredths of an inch, the unit of PaperSize and Margins.
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            ' Starts each job with all three columns; PrintPage may lower it if they don't fit the
            ' page width.
            MaxColums = 3

            X1 = .Margins.Left
            ' Screen column width times 1.4 plus Korekce, assigned to an Integer. For example, a
            ' width of 100 gives 100 * 1.4 + 10 = 150.
            W1 = ListView1.Columns(1).Width * 1.4 + Korekce
            W2 = ListView1.Columns(2).Width * 1.4 + Korekce
            W3 = ListView1.Columns(3).Width * 1.4 + Korekce

            ' Left offset used to draw every cell in a row. For example, with a 50 margin and a
            ' first-column width of 100, X0 = 50 + (100 + 10) / 2 = 105.
            X0 = .Margins.Left + (ListView1.Columns(1).Width + Korekce) / 2
            X01 = X1 + (ListView1.Columns(1).Width / 2)

            X02 = X1 + W1 + 10
            X03 = X1 + W1 + W2 + 10
        End With

        ' In landscape the code swaps PaperSize height and width, so the printable width comes
        ' from the long side of the sheet.
        If PrintDocument1.DefaultPageSettings.Landscape = True Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                X1 = .Margins.Left
                W1 = ListView1.Columns(1).Width * 1.4 + Korekce
                W2 = ListView1.Columns(2).Width * 1.4 + Korekce
                W3 = ListView1.Columns(3).Width * 1.4 + Korekce

                X0 = .Margins.Left + (ListView1.Columns(1).Width + Korekce) / 2
                X01 = X1 + (ListView1.Columns(1).Width / 2)

                X02 = X1 + W1 + 10
                X03 = X1 + W1 + W2 + 10
            End With
        End If
        ' Rewinding to the first row matters after a preview, which leaves itm at the end of the
        ' list.
        itm = 0
    End Sub

    ''' <summary>
    ''' Index of the next ListView row to print. It lives outside PrintPage so that a new page
    ''' continues where the last one stopped.
    ''' </summary>
    Private itm As Integer
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim tSize As SizeF
        Dim TextPrint As String
        Static printCount As Integer

        With e
            Dim marginBounds As Rectangle = .MarginBounds
            printCount += 1

            .Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            ' The title is drawn to the right of the icon and centred on its height.
            .Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, _
                marginBounds.Left + ModulIcon.Width + 5, _
                marginBounds.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))

            Dim rect As New Rectangle(marginBounds.Left, marginBounds.Top, ModulIcon.Width, ModulIcon.Height)
            .Graphics.DrawImage(ModulIcon.Image, rect)

            Dim Pen As New Pen(Color.Black, 3)
            .Graphics.DrawLine(Pen, marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5, _
                               marginBounds.Width + marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5)

            ' Content starts 30 units below the top margin plus the icon height, which leaves room
            ' for the thick rule drawn 5 units under the icon.
            Y = marginBounds.Top + ModulIcon.Height + 30

            Select Case TabControl1.SelectedTab.Name
                Case "TabPage1"
                    ' X1 moves right after each header. If the next column wouldn't fit inside the
                    ' right margin, MaxColums is cut to the columns drawn so far, and that limit
                    ' stays for the rest of the job. Example: with a 50 margin and W1 = 150, X1
                    ' becomes 212; if 212 + W2 reaches pageWidth + 50, only one column is kept.
                    For i = 1 To MaxColums
                        .Graphics.DrawString(ListView1.Columns.Item(i).Text, headerFont, Brushes.Black, X1, Y)

                        If i = 1 Then
                            X1 = X1 + W1 + 12
                            If X1 + W2 >= pageWidth + marginBounds.Left Then
                                MaxColums = i
                                Exit For
                            End If
                        ElseIf i = 2 Then
                            X1 = X1 + W2
                            If X1 + W3 >= pageWidth + marginBounds.Left Then
                                MaxColums = i
                                Exit For
                            End If
                        End If
                    Next
                    Y += 20 'Výška písma

                    Pen.Dispose()
                    Pen = New Pen(Color.Black, 1)
                    ' X1 is put back to the left margin, so the header rule and row separators
                    ' span exactly the widths of the kept columns.
                    X1 = PrintDocument1.DefaultPageSettings.Margins.Left
                    If MaxColums = 1 Then
                        .Graphics.DrawLine(Pen, marginBounds.Left, Y, X1 + W1, Y)
                    ElseIf MaxColums = 2 Then
                        .Graphics.DrawLine(Pen, marginBounds.Left, Y, X1 + W1 + W2, Y)
                    ElseIf MaxColums = 3 Then
                        .Graphics.DrawLine(Pen, marginBounds.Left, Y, X1 + W1 + W2 + W3, Y)
                    End If
                    Y += 10

                    ' Each loop pass prints one row, and only the MaxColums columns decided by the
                    ' header loop.
                    While itm < ListView1.Items.Count
                        TextPrint = ListView1.Items(itm).Text
                        .Graphics.DrawString(TextPrint, itemFont, Brushes.Black, X0, Y)

                        For i = 1 To MaxColums
                            If i = 1 Then
                                TextPrint = ListView1.Items(itm).SubItems(1).Text
                                .Graphics.DrawString(TextPrint, itemFont, Brushes.Black, X0, Y)

                                ' vypisujemne cislo 
                            ElseIf i = 2 Then
                                TextPrint = ListView1.Items(itm).SubItems(2).Text
                                .Graphics.DrawString(TextPrint, itemFont, Brushes.Black, X0 + W1, Y)
                            ElseIf i = 3 Then
                                TextPrint = ListView1.Items(itm).SubItems(3).Text
                                .Graphics.DrawString(TextPrint, itemFont, Brushes.Black, X0 + W1 + W2, Y)
                            End If
                        Next

                        If MaxColums = 1 Then
                            ' A thin silver line goes 5 units below each row's text, across the
                            ' same span as the header rule.
                            .Graphics.DrawLine(Pens.Silver, marginBounds.Left, Y + 5 + itemFont.Height, X1 + W1, Y + 5 + itemFont.Height)
                        ElseIf MaxColums = 2 Then
                            .Graphics.DrawLine(Pens.Silver, marginBounds.Left, Y + 5 + itemFont.Height, X1 + W1 + W2, Y + 5 + itemFont.Height)
                        ElseIf MaxColums = 3 Then
                            .Graphics.DrawLine(Pens.Silver, marginBounds.Left, Y + 5 + itemFont.Height, X1 + W1 + W2 + W3, Y + 5 + itemFont.Height)
                        End If

                        Y += itemFont.Height + 10
                        ' Page break test: the cursor is compared with 90% of pageHeight plus the
                        ' top margin. For example, with pageHeight 1000 and top 50, a new page
                        ' starts once Y reaches 945.
                        If Y >= (pageHeight + marginBounds.Top) * 0.9 Then
                            ' Setting HasMorePages and leaving the sub makes PrintDocument call
                            ' PrintPage again, and that call starts at the already advanced itm.
                            e.HasMorePages = True

                            X1 = PrintDocument1.DefaultPageSettings.Margins.Left

                            Pen.Dispose()
                            Pen = New Pen(Color.Black, 1)
                            .Graphics.DrawLine(Pen, marginBounds.Left, marginBounds.Top + marginBounds.Height - 28, _
                                                marginBounds.Width + marginBounds.Left, marginBounds.Top + marginBounds.Height - 28)
                            tSize = .Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, marginBounds.Width)

                            .Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, marginBounds.Left, marginBounds.Top + marginBounds.Height - 22)
                            tSize = .Graphics.MeasureString(My.Application.Info.Copyright, itemFont, marginBounds.Width)
                            .Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, marginBounds.Width + marginBounds.Left - tSize.Width, marginBounds.Top + marginBounds.Height - 22)

                            ' itm is advanced here because the Exit Sub below skips the increment
                            ' at the end of the loop.
                            itm += 1
                            Pen.Dispose()
                            Exit Sub
                        End If
                        itm += 1
                    End While

                    ' Last page: the same footer is drawn once every row has been printed.
                    Pen.Dispose()
                    Pen = New Pen(Color.Black, 1)
                    .Graphics.DrawLine(Pen, marginBounds.Left, marginBounds.Top + marginBounds.Height - 28, _
                                        marginBounds.Width + marginBounds.Left, marginBounds.Top + marginBounds.Height - 28)
                    tSize = .Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, marginBounds.Width)

                    .Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, marginBounds.Left, marginBounds.Top + marginBounds.Height - 22)
                    tSize = .Graphics.MeasureString(My.Application.Info.Copyright, itemFont, marginBounds.Width)
                    .Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, marginBounds.Width + marginBounds.Left - tSize.Width, marginBounds.Top + marginBounds.Height - 22)
                    itm += 1
            End Select
            Pen.Dispose()
            ' False ends the job. It is reached only after the While loop finishes, or when
            ' another tab is selected.
            .HasMorePages = False
        End With
    End Sub
End Class
