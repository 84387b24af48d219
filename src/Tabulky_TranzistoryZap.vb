Imports System.Drawing.Printing

''' <summary>
''' Form that shows a fixed comparison of the three basic transistor connections in ListView1 and
''' prints it. The print fields below are filled in BeginPrint, then read and advanced across
''' successive PrintPage calls.
''' </summary>
Public Class Tabulky_TranzistoryZap

    ''' <summary>
    ''' Printable width inside the margins, in hundredths of an inch. It is set in BeginPrint and
    ''' swapped there with the height for landscape.
    ''' </summary>
    Private pageWidth As Integer
    Private pageHeight As Integer
    ''' <summary>
    ''' Overwritten in TiskMenu with the landscape setting chosen in the print dialog.
    ''' </summary>
    Private tLandscape As Boolean = True 'prednastavene na Landscape

    ''' <summary>
    ''' Number of table columns, the label plus up to three connection columns, that fit across the
    ''' page. BeginPrint resets it to 4 and the header loop in PrintPage may lower it. It is not
    ''' reset between pages, so every page of one job prints the same columns.
    ''' </summary>
    Private MaxColums As Integer
    ''' <summary>
    ''' X is the column loop counter and X0 the left margin. X01 to X04 are the fixed left edges of
    ''' printed columns 1 to 4. X1 is a cursor that the header loop moves right, column by column.
    ''' </summary>
    Private X, X0, X01, X02, X03, X04, X1, X11, X2 As Integer
    ''' <summary>
    ''' Printed column widths, each derived in BeginPrint from the on-screen ListView column width.
    ''' </summary>
    Private W0, W1, W2, W3, W4 As Integer
    ''' <summary>
    ''' Current vertical drawing position on the page being printed.
    ''' </summary>
    Private Y As Integer
    ''' <summary>
    ''' Title font; its size comes from Module1.VeliskostFontNadpis, converted to Single for the
    ''' Font constructor.
    ''' </summary>
    Private tableFont As New System.Drawing.Font("Tahoma", CType(Module1.VeliskostFontNadpis, Single), FontStyle.Bold)
    Private headerFont As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
    Private itemFont As New System.Drawing.Font("Arial", 10)
    ''' <summary>
    ''' Padding added to every printed column width. It is taken off again at the right end of the
    ''' horizontal rules, so the rules stop before the last column's padding.
    ''' </summary>
    Private Korekce As Byte = 10
    ''' <summary>
    ''' Index of the next ListView row to print. It is reset in BeginPrint and kept between
    ''' PrintPage calls, so a new page continues where the last one stopped.
    ''' </summary>
    Private itm As Integer

#Region "TiskNahled"

    ''' <summary>
    ''' Shows PrintDocument1 in a maximized preview, which runs the same BeginPrint and PrintPage
    ''' handlers as real printing. Any exception goes to StandardChyba, and the dialog is disposed
    ''' either way.
    ''' </summary>
    Public Sub TiskNahled()
        Dim pPrintPreview As New PrintPreviewDialog
        Try
            pPrintPreview.UseAntiAlias = True
            pPrintPreview.Document = PrintDocument1
            pPrintPreview.WindowState = FormWindowState.Maximized
            pPrintPreview.ShowDialog()
        Catch
            StandardChyba()
        Finally
            pPrintPreview.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Prints straight away with the current page settings, without a dialog.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            ' Only an OK result prints; cancelling prints nothing.
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = DialogResult.OK) Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub

#End Region

#Region "Load"


    ''' <summary>
    ''' Fills the column captions and the eight table rows. Each row is an item with empty text
    ''' followed by sub-items 1 to 4: the property name, then its values for common base, common
    ''' emitter and common collector, matching columns 1 to 4. Rows are addressed by index, so the
    ''' Items.Add calls and the Item(n) indices must stay in step when a row is inserted or removed.
    ''' </summary>
    Private Sub NahrajList()
        Dim App As String = Module1.Language + "/Tab_TranzistoryZap/"
        Dim Glob As String = Module1.Language + "/Global/"
        Dim RLC As String = Module1.Language + "/Veliciny_RLC/"

        ' Every text is looked up through Module1.Translate with a key built from the language
        ' prefix and a section name.
        TabPage1.Text = Module1.Translate(Glob + "Node013", "Základní zapojení tranzistorů")
        With ListView1
            .Columns(0).Text = String.Empty
            .Columns(1).Text = String.Empty
            .Columns(2).Text = Module1.Translate(App + "Column02", "Společná báze")
            .Columns(3).Text = Module1.Translate(App + "Column03", "Společný emitor")
            .Columns(4).Text = Module1.Translate(App + "Column04", "Společný kolektor")
            .Columns(5).Text = String.Empty
            .Items.Add("")
            .Items.Item(0).SubItems.Add(Module1.Translate(App + "Row01", "Vstupní odpor"))
            .Items.Item(0).SubItems.Add(Module1.Translate(App + "Small", "malý") + " 20 - 200 Ω")
            .Items.Item(0).SubItems.Add(Module1.Translate(App + "Medium", "střední") + " 0,5 - 2 KΩ")
            .Items.Item(0).SubItems.Add(Module1.Translate(App + "Big", "velký") + " 0,1 - 1 MΩ")
            .Items.Add("")
            .Items.Item(1).SubItems.Add(Module1.Translate(App + "Row02", "Výstupní odpor"))
            .Items.Item(1).SubItems.Add(Module1.Translate(App + "Big", "velký") + " 0,1 - 1 MΩ")
            .Items.Item(1).SubItems.Add(Module1.Translate(App + "Medium", "střední") + " 10 - 100 KΩ")
            .Items.Item(1).SubItems.Add(Module1.Translate(App + "Small", "malý") + " 0,05 - 1 KΩ")
            .Items.Add("")
            .Items.Item(2).SubItems.Add(Module1.Translate(App + "Row03", "Proudové zesílení"))
            .Items.Item(2).SubItems.Add(Module1.Translate(App + "None", "žádné") + " <1")
            .Items.Item(2).SubItems.Add(Module1.Translate(App + "Medium", "střední") + " 20 - 200")
            .Items.Item(2).SubItems.Add(Module1.Translate(App + "Medium", "střední") + " 20 - 160")
            .Items.Add("")
            .Items.Item(3).SubItems.Add(Module1.Translate(App + "Row04", "Napěťové zesílení"))
            .Items.Item(3).SubItems.Add(Module1.Translate(App + "Tidy", "značné") + " 100 - 600")
            .Items.Item(3).SubItems.Add(Module1.Translate(App + "Medium", "střední") + " 20 - 200")
            .Items.Item(3).SubItems.Add(Module1.Translate(App + "None", "žádné") + " <1")
            .Items.Add("")
            .Items.Item(4).SubItems.Add(Module1.Translate(App + "Row05", "Výkonové zesílení"))
            .Items.Item(4).SubItems.Add(Module1.Translate(App + "Tidy", "značné") + " 100 - 600")
            .Items.Item(4).SubItems.Add(Module1.Translate(App + "High", "vysoké až") + " 6000")
            .Items.Item(4).SubItems.Add(Module1.Translate(App + "Medium", "střední") + " 20 - 100")
            .Items.Add("")
            .Items.Item(5).SubItems.Add(Module1.Translate(App + "Row06", "Mezní frekvence"))
            .Items.Item(5).SubItems.Add(Module1.Translate(App + "High2", "vysoká"))
            .Items.Item(5).SubItems.Add(Module1.Translate(App + "Low", "nízká"))
            .Items.Item(5).SubItems.Add(Module1.Translate(App + "Low", "nízká"))
            .Items.Add("")
            .Items.Item(6).SubItems.Add(Module1.Translate(RLC + "Item05", "Úhel fázového posunutí") + " [ φ ]")
            .Items.Item(6).SubItems.Add("0°")
            .Items.Item(6).SubItems.Add("180°")
            .Items.Item(6).SubItems.Add("0°")
            .Items.Add("")
            .Items.Item(7).SubItems.Add(Module1.Translate(App + "Row07", "Využití"))
            .Items.Item(7).SubItems.Add(Module1.Translate(App + "Row0701", "VF zesilovače"))
            .Items.Item(7).SubItems.Add(Module1.Translate(App + "Row0702", "NF a VF obvody"))
            .Items.Item(7).SubItems.Add(Module1.Translate(App + "Row0703", "měniče impedance"))

            ' Columns 0 and 5 are hidden with width 0. Width -2 lets the ListView size columns 1
            ' to 4 to their content and captions. BeginPrint reads the resulting widths, so this
            ' sizing must happen before printing.
            .Columns(0).Width = 0
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = -2
            .Columns(4).Width = -2
            .Columns(5).Width = 0
        End With
    End Sub

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The module icon is also drawn in the print header, and its size decides where the title
        ' and the table start on paper.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(9)
        NahrajList()
    End Sub


#End Region

#Region "Print"

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = Module1.AppProductName + " - " + Label1.Text

        With PrintDocument1.DefaultPageSettings
            'nastaveni okraju
            .Margins.Left = Module1.tLeft
            .Margins.Top = Module1.tTop
            .Margins.Right = Module1.tRight
            .Margins.Bottom = Module1.tbottom

            ' PaperSize is given in portrait orientation, so these are portrait dimensions; the
            ' landscape branch below swaps them.
            pageWidth = (.PaperSize.Width - .Margins.Left - .Margins.Right)
            pageHeight = (.PaperSize.Height - .Margins.Top - .Margins.Bottom)

            ' Each job starts by assuming all four columns fit; PrintPage may lower this.
            MaxColums = 4

            X1 = .Margins.Left
            ' The screen width is scaled by 1.4 and padded by Korekce. For example, a 100 pixel
            ' column gives 100 * 1.4 + 10 = 150 units on paper.
            W1 = ListView1.Columns(1).Width * 1.4 + Korekce
            W2 = ListView1.Columns(2).Width * 1.4 + Korekce
            W3 = ListView1.Columns(3).Width * 1.4 + Korekce
            W4 = ListView1.Columns(4).Width * 1.4 + Korekce
            X0 = .Margins.Left
            X01 = X1
            ' Column edges are running sums of the widths. With a left margin of 50, W1 = 150 and
            ' W2 = 200, column 2 starts at 200 and column 3 at 400.
            X02 = X1 + W1
            X03 = X1 + W1 + W2
            X04 = X1 + W1 + W2 + W3

        End With

        ' In landscape the paper height becomes the printable width and the paper width the
        ' height. The column positions are recomputed the same way as above.
        If (PrintDocument1.DefaultPageSettings.Landscape) Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = (.PaperSize.Height - .Margins.Left - .Margins.Right)
                pageHeight = (.PaperSize.Width - .Margins.Top - .Margins.Bottom)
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

        ' Each new job or preview restarts from the first row.
        itm = 0
    End Sub

    ''' <summary>
    ''' Draws one page: the icon and title header, then table rows from itm onward, until the rows
    ''' run out or the page fills. The shared fields carry the position and the column count into
    ''' the next call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        With e.MarginBounds
            Static PageNo As Integer
            Dim s As String
            PageNo += 1

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            ' The title is centred vertically on the icon height and placed 5 units to the right
            ' of the icon.
            e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, .Left + ModulIcon.Width + 5, .Top + ModulIcon.Height / 2 - tableFont.Height / 2)
            Dim iconBounds As New Rectangle(.Left, .Top, ModulIcon.Width, ModulIcon.Height)
            e.Graphics.DrawImage(ModulIcon.Image, iconBounds)

            ' print a line
            Dim blackPen As New Pen(Color.Black, 3)
            ' A 3-unit rule runs across the full margin width, 5 units below the icon; the table
            ' starts 30 units below the icon.
            e.Graphics.DrawLine(blackPen, .Left, .Top + ModulIcon.Height + 5, .Width + .Left, .Top + ModulIcon.Height + 5)
            blackPen.Dispose()


            Y = .Top + ModulIcon.Height + 30

            'print table

            If (TabControl1.SelectedTab.Name = "TabPage1") Then

                'bude tisknout obsah prvniho tabu
                'tisknout Hlavicky
                For X = 1 To MaxColums
                    ' Each caption is drawn at the cursor X1, which then moves right by that
                    ' column's width. Before the next column, the loop checks whether it would
                    ' reach the right margin; if so, MaxColums is capped at the current column.
                    ' Example: with left margin 50, pageWidth 700 and widths 150, 200, 250, 200,
                    ' X1 is 650 after column 3. Since 650 + 200 reaches 750, MaxColums becomes 3
                    ' and the last column is dropped.
                    e.Graphics.DrawString(ListView1.Columns(X).Text, headerFont, Brushes.Black, X1, Y)
                    If (X = 1) Then
                        X1 += W1
                        If (X1 + W2 >= pageWidth + .Left) Then
                            'neni mozno tisknout do dalsiho sloupce
                            MaxColums = X
                            Exit For
                        End If
                    ElseIf (X = 2) Then
                        X1 += W2
                        If (X1 + W3 >= pageWidth + .Left) Then
                            'neni mozno tisknout do dalsiho sloupce
                            MaxColums = X
                            Exit For
                        End If
                    ElseIf (X = 3) Then
                        X1 += W3
                        If (X1 + W4 >= pageWidth + .Left) Then
                            'neni mozno tisknout i do dalsiho sloupce
                            MaxColums = X
                            Exit For
                        End If
                    End If
                Next

                ' The header rule lies 20 units below the captions. It spans only the columns that
                ' fit and ends Korekce short of the last one's right edge.
                Y = Y + 20
                blackPen = New Pen(Color.Black, 1)
                If (MaxColums = 1) Then
                    e.Graphics.DrawLine(blackPen, .Left, Y, X0 + W1 - Korekce, Y)
                ElseIf (MaxColums = 2) Then
                    e.Graphics.DrawLine(blackPen, .Left, Y, X0 + W1 + W2 - Korekce, Y)
                ElseIf (MaxColums = 3) Then
                    e.Graphics.DrawLine(blackPen, .Left, Y, X0 + W1 + W2 + W3 - Korekce, Y)
                ElseIf (MaxColums = 4) Then
                    e.Graphics.DrawLine(blackPen, .Left, Y, X0 + W1 + W2 + W3 + W4 - Korekce, Y)
                End If
                blackPen.Dispose()

                Y = Y + 10
                ' The loop continues from itm, so a later page starts at the first row not yet
                ' printed.
                While (itm < ListView1.Items.Count)
                    s = ListView1.Items(itm).Text
                    ' The item's own text is empty and shares its left edge with column 1, since
                    ' X01 equals X0.
                    e.Graphics.DrawString(s, itemFont, Brushes.Black, X0, Y)
                    ' Only columns up to MaxColums are printed, matching the captions.
                    For X = 1 To MaxColums
                        If (X = 1) Then
                            s = ListView1.Items(itm).SubItems(1).Text
                            e.Graphics.DrawString(s, itemFont, Brushes.Black, X01, Y)
                        ElseIf (X = 2) Then
                            s = ListView1.Items(itm).SubItems(2).Text
                            e.Graphics.DrawString(s, itemFont, Brushes.Black, X02, Y)
                        ElseIf (X = 3) Then
                            s = ListView1.Items(itm).SubItems(3).Text
                            e.Graphics.DrawString(s, itemFont, Brushes.Black, X03, Y)
                        ElseIf (X = 4) Then
                            s = ListView1.Items(itm).SubItems(4).Text
                            e.Graphics.DrawString(s, itemFont, Brushes.Black, X04, Y)
                        End If
                    Next
                    ' A silver separator is drawn 5 units below each row's text, the same length
                    ' as the header rule.
                    If (MaxColums = 1) Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf (MaxColums = 2) Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf (MaxColums = 3) Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf (MaxColums = 4) Then
                        e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                    End If

                    Y = Y + itemFont.Height + 10
                    ' The page breaks once Y reaches 90 percent of pageHeight plus the top margin.
                    ' For example, with pageHeight 1000 and top 50 the limit is 0.9 * 1050 = 945.
                    If (Y >= 0.9 * (pageHeight + .Top)) Then
                        ' HasMorePages makes the printing system call PrintPage again for the next
                        ' page.
                        e.HasMorePages = True
                        'Vracime True, kdyz mame stranky k doplneni.
                        'To prinuti kod zavolat tuto proceduru znovu.
                        X1 = PrintDocument1.DefaultPageSettings.Margins.Left

                        ' print a line
                        Dim blackPen1 As New Pen(Color.Black, 1)
                        e.Graphics.DrawLine(blackPen1, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)
                        blackPen1.Dispose()

                        Dim size1 As SizeF = e.Graphics.MeasureString(Module1.AppProductName + " " + Module1.AppVerze, itemFont, .Width)
                        e.Graphics.DrawString(Module1.AppProductName + " " + Module1.AppVerze, itemFont, Brushes.Black, .Left, .Top + .Height - 22)

                        Dim size2 As SizeF = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
                        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, .Width + .Left - size2.Width, .Top + .Height - 22)
                        ' The row just drawn is counted before leaving, so the next page does not
                        ' repeat it. Exit Sub also skips the HasMorePages = False at the end.
                        itm += 1
                        Exit Sub
                    End If
                    itm += 1
                End While

                ' Once all rows are printed, the last page gets the same footer as the earlier
                ' pages.
                Dim blackPen2 As New Pen(Color.Black, 1)
                e.Graphics.DrawLine(blackPen2, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)
                blackPen2.Dispose()

                Dim size11 As SizeF = e.Graphics.MeasureString(Module1.AppProductName + " " + Module1.AppVerze, itemFont, .Width)
                e.Graphics.DrawString(Module1.AppProductName + " " + Module1.AppVerze, itemFont, Brushes.Black, .Left, .Top + .Height - 22)

                Dim size22 As SizeF = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
                e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, .Width + .Left - size22.Width, .Top + .Height - 22)

                itm += 1
            End If

            ' Reached after the last row, or when a tab other than TabPage1 is selected; in that
            ' case only the title, icon and rule are printed. It ends the job.
            e.HasMorePages = False

        End With
    End Sub


#End Region

End Class
