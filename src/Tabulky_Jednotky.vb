' Shows a fixed table of electrical and magnetic quantities, with symbol, quantity name, unit name
' and unit abbreviation, in a ListView, and prints that table page by page through PrintDocument1.
' On load the list is filled with translated texts. The preview, direct-print and print-dialog
' entry points all hand the work to PrintDocument1. Its BeginPrint handler computes the margins,
' printable area and column positions into class fields; its PrintPage handler then draws one page
' per call. The row cursor itm, the header cursor X1 and the count of columns that fit (MaxColums)
' are shared fields that BeginPrint resets and successive PrintPage calls carry forward. Any
' exception in the entry points is handed to StandardChyba and not rethrown.
Imports System.Drawing.Printing

Public Class Tabulky_Jednotky

    ''' <summary>
    ''' Opens a maximized, anti-aliased preview of PrintDocument1. The preview raises BeginPrint and
    ''' PrintPage itself, so it renders the same pages a real print would. The dialog is created on
    ''' each call and disposed in Finally, whether or not showing it failed.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PrintPreviewDialog1 As PrintPreviewDialog = New PrintPreviewDialog
        Try
            With PrintPreviewDialog1
                .UseAntiAlias = True
                .Document = PrintDocument1
                .WindowState = FormWindowState.Maximized
                .ShowDialog()
            End With
        Catch
            Call StandardChyba()
        Finally
            PrintPreviewDialog1.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints PrintDocument1 with its current settings without showing a print dialog; errors go to
    ''' StandardChyba.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            Call StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Orientation from the print dialog, read only after the user confirms with OK.
    ''' </summary>
    Dim tLandscape As Boolean = True

    ''' <summary>
    ''' Lets the user choose a printer before printing; assigning Document first ties the dialog's
    ''' choices to PrintDocument1.
    ''' </summary>
    Public Sub TiskMenu()
        Dim result As DialogResult
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            result = PrintDialog1.ShowDialog
            ' Only an OK result prints; Cancel returns without printing anything.
            If result = DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            Call StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Printable width and height inside the margins, in page-settings units (hundredths of an
    ''' inch). BeginPrint sets them; PrintPage uses them for the right-edge and page-break tests.
    ''' </summary>
    Dim pageWidth As Integer
    Dim pageHeight As Integer
    ''' <summary>
    ''' How many of the four data columns fit across the page. BeginPrint resets it to 4 for each
    ''' job, and the header loop in PrintPage lowers it once the next column would cross the right
    ''' margin.
    ''' </summary>
    Dim MaxColums As Integer
    ''' <summary>
    ''' X1 is a moving cursor for header captions. X0 and X01–X04 are fixed left edges of the row
    ''' columns; all of them come from the left margin and the W widths in BeginPrint.
    ''' </summary>
    Dim X, X0, X01, X02, X03, X04, X1, X11, X2 As Integer
    ''' <summary>
    ''' W1–W4 are the printed widths of ListView columns 1–4.
    ''' </summary>
    Dim W0, W1, W2, W3, W4 As Integer

    Dim Y As Integer
    ''' <summary>
    ''' Title font; its size comes from VeliskostFontNadpis at the time the form instance is
    ''' created.
    ''' </summary>
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold)
    Dim itemFont As New Font("Arial", 10)

    ''' <summary>
    ''' Padding added to every printed column width and subtracted again where the horizontal rules
    ''' end, so the rules stop short of the last column's padding.
    ''' </summary>
    Dim Korekce As Byte = 10

    ''' <summary>
    ''' Sets the tab and column captions and fills 31 rows. Captions, quantity names and unit names
    ''' go through Translate, using a key prefixed with the language and "Tab_Jednotky/" and passing
    ''' the Czech wording as the second argument. Symbols and unit abbreviations are fixed strings.
    ''' </summary>
    Private Sub NahrajList()
        Dim Pre1 As String = Language & "/Tab_Jednotky/"
        TabPage1.Text = Translate(Pre1 & "TabPage", "Základní elektrotechnické jednotky")
        With ListView1
            ' Columns 0 and 5 get no caption and width 0 below, so only the symbol, quantity, unit
            ' and abbreviation in columns 1–4 are visible.
            .Columns.Item(0).Text = ""
            .Columns.Item(1).Text = Translate(Pre1 & "Column01", "Označení")
            .Columns.Item(2).Text = Translate(Pre1 & "Column02", "Veličina")
            .Columns.Item(3).Text = Translate(Pre1 & "Column03", "Jednotka")
            .Columns.Item(4).Text = Translate(Pre1 & "Column04", "Značka")
            .Columns.Item(5).Text = ""

            ' Each row is added with empty main text (the hidden column 0), then four subitems in
            ' column order. Rows are addressed by index, so the indices must follow the order of
            ' the Items.Add calls; inserting a row means renumbering every later one.
            .Items.Add("")
            .Items.Item(0).SubItems.Add("A")
            .Items.Item(0).SubItems.Add(Translate(Pre1 & "Row0002", "Magnetická vodivost"))
            .Items.Item(0).SubItems.Add(Translate(Pre1 & "Row0003", "Henry"))
            .Items.Item(0).SubItems.Add("H")
            .Items.Add("")
            .Items.Item(1).SubItems.Add("B")
            .Items.Item(1).SubItems.Add(Translate(Pre1 & "Row0102", "Magnetická indukce"))
            .Items.Item(1).SubItems.Add(Translate(Pre1 & "Row0103", "Tesla"))
            .Items.Item(1).SubItems.Add("T")
            .Items.Add("")
            .Items.Item(2).SubItems.Add("C")
            .Items.Item(2).SubItems.Add(Translate(Pre1 & "Row0202", "Elektrická kapacita"))
            .Items.Item(2).SubItems.Add(Translate(Pre1 & "Row0203", "Farad"))
            .Items.Item(2).SubItems.Add("F")
            .Items.Add("")
            .Items.Item(3).SubItems.Add("D")
            .Items.Item(3).SubItems.Add(Translate(Pre1 & "Row0302", "Elektrická indukce"))
            .Items.Item(3).SubItems.Add(Translate(Pre1 & "Row0303", "Coulomb na metr čtvereční"))
            .Items.Item(3).SubItems.Add("C/m²")
            .Items.Add("")

            .Items.Item(4).SubItems.Add("E")
            .Items.Item(4).SubItems.Add(Translate(Pre1 & "Row0402", "Intenzita elektrického pole"))
            .Items.Item(4).SubItems.Add(Translate(Pre1 & "Row0403", "Volt na metr"))
            .Items.Item(4).SubItems.Add("V/m")
            .Items.Add("")
            .Items.Item(5).SubItems.Add("f")
            .Items.Item(5).SubItems.Add(Translate(Pre1 & "Row0502", "Frekvence"))
            .Items.Item(5).SubItems.Add(Translate(Pre1 & "Row0503", "Hertz"))
            .Items.Item(5).SubItems.Add("Hz")
            .Items.Add("")
            .Items.Item(6).SubItems.Add("F")
            .Items.Item(6).SubItems.Add(Translate(Pre1 & "Row0602", "Magnetomotorické napětí"))
            .Items.Item(6).SubItems.Add(Translate(Pre1 & "Row0603", "Ampérzávit"))
            .Items.Item(6).SubItems.Add("Az")
            .Items.Add("")
            .Items.Item(7).SubItems.Add("Φ")
            .Items.Item(7).SubItems.Add(Translate(Pre1 & "Row0702", "Magnetický indukční tok"))
            .Items.Item(7).SubItems.Add(Translate(Pre1 & "Row0703", "Weber"))
            .Items.Item(7).SubItems.Add("Wb")
            .Items.Add("")
            .Items.Item(8).SubItems.Add("G")
            .Items.Item(8).SubItems.Add(Translate(Pre1 & "Row0802", "Vodivost (konduktivita)"))
            .Items.Item(8).SubItems.Add(Translate(Pre1 & "Row0803", "Siemens"))
            .Items.Item(8).SubItems.Add("S")
            .Items.Add("")
            .Items.Item(9).SubItems.Add("H")
            .Items.Item(9).SubItems.Add(Translate(Pre1 & "Row0902", "Intenzita magnetického pole"))
            .Items.Item(9).SubItems.Add(Translate(Pre1 & "Row0903", "Ampérzávit na metr"))
            .Items.Item(9).SubItems.Add("Az/m")
            .Items.Add("")
            .Items.Item(10).SubItems.Add("I")
            .Items.Item(10).SubItems.Add(Translate(Pre1 & "Row1002", "Elektrický proud"))
            .Items.Item(10).SubItems.Add(Translate(Pre1 & "Row1003", "Ampér"))
            .Items.Item(10).SubItems.Add("A")
            .Items.Add("")
            .Items.Item(11).SubItems.Add("L")
            .Items.Item(11).SubItems.Add(Translate(Pre1 & "Row1102", "Vlastní indukčnost"))
            .Items.Item(11).SubItems.Add(Translate(Pre1 & "Row1103", "Henry"))
            .Items.Item(11).SubItems.Add("H")
            .Items.Add("")
            .Items.Item(12).SubItems.Add("λ")
            .Items.Item(12).SubItems.Add(Translate(Pre1 & "Row1202", "Magnetická vodivost (permeance)"))
            .Items.Item(12).SubItems.Add(Translate(Pre1 & "Row1203", "Henry"))
            .Items.Item(12).SubItems.Add("H")
            .Items.Add("")
            .Items.Item(13).SubItems.Add("M")
            .Items.Item(13).SubItems.Add(Translate(Pre1 & "Row1302", "Vzájemná indukčnost"))
            .Items.Item(13).SubItems.Add(Translate(Pre1 & "Row1303", "Henry"))
            .Items.Item(13).SubItems.Add("H")

            .Items.Add("")
            .Items.Item(14).SubItems.Add("μ")
            .Items.Item(14).SubItems.Add(Translate(Pre1 & "Row1402", "Permeabilita"))
            .Items.Item(14).SubItems.Add(Translate(Pre1 & "Row1403", "Henry na metr"))
            .Items.Item(14).SubItems.Add("H/m")
            .Items.Add("")
            .Items.Item(15).SubItems.Add("P")
            .Items.Item(15).SubItems.Add(Translate(Pre1 & "Row1502", "Činný elektrický výkon"))
            .Items.Item(15).SubItems.Add(Translate(Pre1 & "Row1503", "Watt"))
            .Items.Item(15).SubItems.Add("W")
            .Items.Add("")
            .Items.Item(16).SubItems.Add("Q")
            .Items.Item(16).SubItems.Add(Translate(Pre1 & "Row1602", "Elektrické množství, náboj"))
            .Items.Item(16).SubItems.Add(Translate(Pre1 & "Row1603", "Coulomb"))
            .Items.Item(16).SubItems.Add("C")
            .Items.Add("")
            .Items.Item(17).SubItems.Add("R")
            .Items.Item(17).SubItems.Add(Translate(Pre1 & "Row1702", "Činný odpor (rezistance)"))
            .Items.Item(17).SubItems.Add(Translate(Pre1 & "Row1703", "Ohm"))
            .Items.Item(17).SubItems.Add("Ω")
            .Items.Add("")
            .Items.Item(18).SubItems.Add("Rm")
            .Items.Item(18).SubItems.Add(Translate(Pre1 & "Row1802", "Magnetický odpor"))
            .Items.Item(18).SubItems.Add(Translate(Pre1 & "Row1803", "Ampérzávit na weber"))
            .Items.Item(18).SubItems.Add("Az/Wb")
            .Items.Add("")
            .Items.Item(19).SubItems.Add("o")
            .Items.Item(19).SubItems.Add(Translate(Pre1 & "Row1902", "Měrný odpor (rezistivita)"))
            .Items.Item(19).SubItems.Add(Translate(Pre1 & "Row1903", "Ohmmetr"))
            .Items.Item(19).SubItems.Add("Ωm")
            .Items.Add("")
            .Items.Item(20).SubItems.Add("S")
            .Items.Item(20).SubItems.Add(Translate(Pre1 & "Row2002", "Zdánlivý elektrický výkon"))
            .Items.Item(20).SubItems.Add(Translate(Pre1 & "Row2003", "Voltampér"))
            .Items.Item(20).SubItems.Add("VA")
            .Items.Add("")
            .Items.Item(21).SubItems.Add("δ")
            .Items.Item(21).SubItems.Add(Translate(Pre1 & "Row2102", "Hustota proudu"))
            .Items.Item(21).SubItems.Add(Translate(Pre1 & "Row2103", "Ampér na metr čtvereční"))
            .Items.Item(21).SubItems.Add("A/m²")
            .Items.Add("")
            .Items.Item(22).SubItems.Add("U")
            .Items.Item(22).SubItems.Add(Translate(Pre1 & "Row2202", "Napětí (potenciální rozdíl)"))
            .Items.Item(22).SubItems.Add(Translate(Pre1 & "Row2203", "Volt"))
            .Items.Item(22).SubItems.Add("V")
            .Items.Add("")
            .Items.Item(23).SubItems.Add("V")
            .Items.Item(23).SubItems.Add(Translate(Pre1 & "Row2302", "Elektrický potenciál"))
            .Items.Item(23).SubItems.Add(Translate(Pre1 & "Row2303", "Volt"))
            .Items.Item(23).SubItems.Add("V")
            .Items.Add("")
            .Items.Item(24).SubItems.Add("W")
            .Items.Item(24).SubItems.Add(Translate(Pre1 & "Row2402", "Práce, energie"))
            .Items.Item(24).SubItems.Add(Translate(Pre1 & "Row2403", "Joule"))
            .Items.Item(24).SubItems.Add("J")
            .Items.Add("")
            .Items.Item(25).SubItems.Add("Wm")
            .Items.Item(25).SubItems.Add(Translate(Pre1 & "Row2502", "Magnetický potenciál"))
            .Items.Item(25).SubItems.Add(Translate(Pre1 & "Row2503", "Ampér na závit"))
            .Items.Item(25).SubItems.Add("A/z")
            .Items.Add("")
            .Items.Item(26).SubItems.Add("X")
            .Items.Item(26).SubItems.Add(Translate(Pre1 & "Row2602", "Jalový odpor (reaktance)"))
            .Items.Item(26).SubItems.Add(Translate(Pre1 & "Row2603", "Ohm"))
            .Items.Item(26).SubItems.Add("Ω")
            .Items.Add("")
            .Items.Item(27).SubItems.Add("Xc")
            .Items.Item(27).SubItems.Add(Translate(Pre1 & "Row2702", "Kapacitní odpor (kapacitance)"))
            .Items.Item(27).SubItems.Add(Translate(Pre1 & "Row2703", "Ohm"))
            .Items.Item(27).SubItems.Add("Ω")
            .Items.Add("")
            .Items.Item(28).SubItems.Add("Xl")
            .Items.Item(28).SubItems.Add(Translate(Pre1 & "Row2802", "Induktivní odpor (induktance)"))
            .Items.Item(28).SubItems.Add(Translate(Pre1 & "Row2803", "Ohm"))
            .Items.Item(28).SubItems.Add("Ω")
            .Items.Add("")
            .Items.Item(29).SubItems.Add("Y")
            .Items.Item(29).SubItems.Add(Translate(Pre1 & "Row2902", "Zdánlivá vodivost (admitance)"))
            .Items.Item(29).SubItems.Add(Translate(Pre1 & "Row2903", "Siemens"))
            .Items.Item(29).SubItems.Add("S")
            .Items.Add("")
            .Items.Item(30).SubItems.Add("Z")
            .Items.Item(30).SubItems.Add(Translate(Pre1 & "Row3002", "Zdánlivý odpor (impedance)"))
            .Items.Item(30).SubItems.Add(Translate(Pre1 & "Row3003", "Ohm"))
            .Items.Item(30).SubItems.Add("Ω")
            ' Width -2 lets the ListView size the visible columns automatically. BeginPrint scales
            ' these resulting widths, so the printed layout follows whatever space the translated
            ' texts take on screen.
            .Columns.Item(0).Width = 0
            .Columns.Item(1).Width = -2
            .Columns.Item(2).Width = -2
            .Columns.Item(3).Width = -2
            .Columns.Item(4).Width = -2
            .Columns.Item(5).Width = 0

        End With
    End Sub
    ''' <summary>
    ''' The icon taken from the MDI parent's image list is reused in the print header, where its
    ''' width and height place the title and the first rule. The list is filled right after.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images.Item(11)
        Call NahrajList()
    End Sub

    ''' <summary>
    ''' Index of the next ListView row to print; BeginPrint resets it and PrintPage advances it,
    ''' carrying it from one page to the next.
    ''' </summary>
    Dim itm As Integer
    ''' <summary>
    ''' Runs once at the start of each print or preview run, before the first PrintPage. Margins
    ''' come from tLeft, tTop, tRight and tbottom, and the printable size is the paper size minus
    ''' the margins. Each printed column width is the on-screen width scaled by 1.4 plus Korekce,
    ''' e.g. 100 px gives CInt(100*1.4+10) = 150. Each column starts where the previous one ends.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The job name shown in the spooler and preview joins the product name with the form's
        ' title label.
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text
        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            ' Restores all four columns for a new job, since PrintPage may have lowered the count
            ' during an earlier job.
            MaxColums = 4
            X1 = .Margins.Left
            W1 = CInt(ListView1.Columns.Item(1).Width * 1.4 + Korekce)
            W2 = CInt(ListView1.Columns.Item(2).Width * 1.4 + Korekce)
            W3 = CInt(ListView1.Columns.Item(3).Width * 1.4 + Korekce)
            W4 = CInt(ListView1.Columns.Item(4).Width * 1.4 + Korekce)
            X0 = .Margins.Left
            X01 = X1
            X02 = X1 + W1
            X03 = X1 + W1 + W2
            X04 = X1 + W1 + W2 + W3

        End With
        ' PaperSize does not follow the orientation. For landscape, the paper height therefore
        ' becomes the printable width and the paper width the printable height; the column
        ' positions are computed again the same way.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                W1 = CInt(ListView1.Columns.Item(1).Width * 1.4 + Korekce)
                W2 = CInt(ListView1.Columns.Item(2).Width * 1.4 + Korekce)
                W3 = CInt(ListView1.Columns.Item(3).Width * 1.4 + Korekce)
                W4 = CInt(ListView1.Columns.Item(4).Width * 1.4 + Korekce)
                X0 = .Margins.Left
                X01 = X1
                X02 = X1 + W1
                X03 = X1 + W1 + W2
                X04 = X1 + W1 + W2 + W3
            End With
        End If
        ' Starts every run at the first row. Without this, printing after a preview would find itm
        ' already past the last row and print only the header and footer.
        itm = 0
    End Sub

    Dim u As Integer
    ''' <summary>
    ''' Draws one page per call. Every page gets the icon, the title and a thick rule. When TabPage1
    ''' is selected, it then prints the column header and as many rows as fit, starting at itm, and
    ''' either requests another page or finishes with a footer; with another tab selected, only the
    ''' title block is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim bounds As Rectangle = e.MarginBounds
        Dim Text As String
        u = u + 1
        With e.Graphics
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            ' The title starts 5 units right of the icon and is centred vertically on it: with a
            ' 48-high icon and a 20-high font, it sits at top + 24 − 10 = top + 14.
            .DrawString(Label1.Text, tableFont, Brushes.Black, bounds.Left + ModulIcon.Width + 5, CSng(bounds.Top + ModulIcon.Height / 2 - tableFont.Height / 2))
            Dim rec As New Rectangle(bounds.Left, bounds.Top, ModulIcon.Width, ModulIcon.Height)
            .DrawImage(ModulIcon.Image, rec)
            Dim pen As New Pen(Drawing.Color.Black, 3)
            ' A 3-wide rule 5 below the icon, spanning the full margin width.
            .DrawLine(pen, bounds.Left, bounds.Top + ModulIcon.Height + 5, bounds.Width + bounds.Left, bounds.Top + ModulIcon.Height + 5)
            ' Table content begins 30 below the icon.
            Y = bounds.Top + ModulIcon.Height + 30

            If TabControl1.SelectedTab.Name = "TabPage1" Then
                ' Header captions are drawn left to right while X1 advances by each column's
                ' width. Before moving on, the loop checks whether the next column would reach the
                ' right margin (pageWidth + bounds.Left); if so, MaxColums is cut to the columns
                ' drawn so far, and that limit holds on later pages of the job too. Example: left
                ' 100, pageWidth 600, W1 150, W2 300, W3 200 gives X1 = 550 after column 2, and
                ' 550 + 200 ≥ 700, so MaxColums becomes 2. Column 4 has no check of its own.
                For i As Integer = 1 To MaxColums
                    e.Graphics.DrawString(ListView1.Columns(i).Text, headerFont, Brushes.Black, X1, Y)
                    If i = 1 Then
                        X1 = X1 + W1
                        If X1 + W2 >= pageWidth + bounds.Left Then ' je konec strany
                            MaxColums = i
                            Exit For
                        End If
                    ElseIf i = 2 Then
                        X1 = X1 + W2
                        If X1 + W3 >= pageWidth + bounds.Left Then
                            MaxColums = i
                            Exit For
                        End If
                    ElseIf i = 3 Then
                        X1 = X1 + W3
                        If X1 + W4 >= pageWidth + bounds.Left Then
                            MaxColums = i
                            Exit For
                        End If
                    End If
                Next
                ' A thin black rule under the header, ending at the sum of the printed widths
                ' minus Korekce.
                Y = Y + 20
                pen.Dispose()
                pen = New Pen(Drawing.Color.Black, 1)
                If MaxColums = 1 Then
                    .DrawLine(pen, bounds.Left, Y, X0 + W1 - Korekce, Y)
                ElseIf MaxColums = 2 Then
                    .DrawLine(pen, bounds.Left, Y, X0 + W1 + W2 - Korekce, Y)
                ElseIf MaxColums = 3 Then
                    .DrawLine(pen, bounds.Left, Y, X0 + W1 + W2 + W3 - Korekce, Y)
                ElseIf MaxColums = 4 Then
                    .DrawLine(pen, bounds.Left, Y, X0 + W1 + W2 + W3 + W4 - Korekce, Y)
                End If
                Y = Y + 10
                ' Row loop. Rows are drawn at the fixed positions X0 and X01–X04, independent of
                ' X1. Column 1's symbol is shifted right by half the on-screen column width, not
                ' W1: a 60 px column puts it 30 right of X01.
                While itm < ListView1.Items.Count
                    Text = ListView1.Items.Item(itm).Text
                    .DrawString(Text, itemFont, Brushes.Black, X0, Y)
                    For i As Integer = 1 To MaxColums
                        If i = 1 Then
                            Text = ListView1.Items(itm).SubItems(1).Text
                            e.Graphics.DrawString(Text, itemFont, Brushes.Black, CSng(X01 + ListView1.Columns(1).Width / 2), Y)
                        ElseIf i = 2 Then
                            Text = ListView1.Items(itm).SubItems(2).Text
                            e.Graphics.DrawString(Text, itemFont, Brushes.Black, X02, Y)
                        ElseIf i = 3 Then
                            Text = ListView1.Items(itm).SubItems(3).Text
                            e.Graphics.DrawString(Text, itemFont, Brushes.Black, X03, Y)
                        ElseIf i = 4 Then
                            Text = ListView1.Items(itm).SubItems(4).Text
                            e.Graphics.DrawString(Text, itemFont, Brushes.Black, X04, Y)
                        End If
                    Next
                    ' Silver separator 5 below the row's text, as long as the header rule.
                    If MaxColums = 1 Then
                        .DrawLine(Pens.Silver, bounds.Left, Y + 5 + itemFont.Height, X0 + W1 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 2 Then
                        .DrawLine(Pens.Silver, bounds.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 3 Then
                        .DrawLine(Pens.Silver, bounds.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                    ElseIf MaxColums = 4 Then
                        .DrawLine(Pens.Silver, bounds.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                    End If

                    Y = Y + (itemFont.Height + 10)
                    ' Page break once Y reaches 90% of (pageHeight + bounds.Top); e.g. pageHeight
                    ' 1000 and top 50 break at Y ≥ 945. The row just drawn stays on this page, so
                    ' itm is advanced before returning.
                    If Y >= 0.9 * (pageHeight + bounds.Top) Then
                        ' The Exit Sub below skips the final HasMorePages = False, so this True
                        ' survives and PrintDocument calls PrintPage again. X1 goes back to the
                        ' left margin so the next page's header starts at the left.
                        e.HasMorePages = True
                        X1 = PrintDocument1.DefaultPageSettings.Margins.Left
                        pen.Dispose()
                        pen = New Pen(Drawing.Color.Black, 1)
                        .DrawLine(pen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
                        pen.Dispose()

                        Dim stringSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, bounds.Width)
                        .DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)
                        stringSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, bounds.Width)
                        .DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, bounds.Width + bounds.Left - stringSize.Width, bounds.Top + bounds.Height - 22)
                        itm = itm + 1
                        Exit Sub
                    End If
                    itm = itm + 1
                End While

                ' After the last row, the same footer closes the final page.
                pen.Dispose()
                pen = New Pen(Drawing.Color.Black, 1)
                .DrawLine(pen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
                Dim stringSize2 As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, bounds.Width)
                .DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)
                stringSize2 = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, bounds.Width)
                .DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, bounds.Width + bounds.Left - stringSize2.Width, bounds.Top + bounds.Height - 22)
                itm = itm + 1
            End If
            ' Disposes whichever pen is current, which is the 3-wide one when another tab is
            ' selected.
            pen.Dispose()
        End With
        ' Reached only after all rows are printed or when no table is printed, which ends the job.
        e.HasMorePages = False

    End Sub

End Class
