''' <summary>
''' A form that shows three fixed tables pairing Tesla diode type codes with equivalent parts
''' (general-purpose, rectifier and Zener diodes), one ListView per tab, and prints or previews
''' whichever tab is selected. NahrajList fills the lists and translates the captions on load, and
''' the selected tab index is saved to settings and restored on the next load. Printing goes through
''' PrintDocument1: BeginPrint fixes the margins, column widths and the starting row, then PrintPage
''' draws the title, header and rows until the page height runs out. The row cursor itm and the
''' x-position X1 are fields, so their values carry over between PrintPage calls within one print
''' job.
''' </summary>
Public Class Tabulky_Diody

    'Tisk pro Landscape
    Dim pageWidth As Integer
    ''' <summary>
    ''' Printable width and height in hundredths of an inch, paper size minus margins, set in
    ''' BeginPrint; pageHeight is what PrintPage compares Y against to decide on a page break.
    ''' </summary>
    Dim pageHeight As Integer
    Dim tLandscape As Boolean = True
    ''' <summary>
    ''' Set to 2 in BeginPrint, so the header loop prints only the captions of columns 1 and 2;
    ''' columns 0 and 3 are hidden on screen.
    ''' </summary>
    Private MaxColums As Integer    'Pocet sloupcu na strance
    Private X As Integer            'pozice bunky v souradnicich
    Private X0 As Integer           'pozice bunky v souradnicich
    Private X01 As Integer          'pozice bunky v souradnicich
    Private X02 As Integer          'pozice bunky v souradnicich
    Private X1 As Integer           'pozice bunky v souradnicich
    Private X11 As Integer          'pozice bunky v souradnicich
    Private X2 As Integer           'pozice bunky v souradnicich
    Private W0 As Integer           'Sirka bunky v souradnicich
    ''' <summary>
    ''' W1 and W2 are the printed widths of the Tesla and equivalent columns, scaled from the
    ''' on-screen ListView1 widths in BeginPrint; all three tabs are printed with ListView1's
    ''' widths.
    ''' </summary>
    Private W1 As Integer           'Sirka bunky v souradnicich
    Private W2 As Integer           'Sirka bunky v souradnicich
    ''' <summary>
    ''' Vertical drawing position on the current page; PrintPage sets it again below the icon at the
    ''' start of every page.
    ''' </summary>
    Private Y As Integer            'radek v souradnicich
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Bold)
    Private itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' Extra spacing added to each printed column width, and used in multiples to lengthen or
    ''' shorten the separator lines on each tab.
    ''' </summary>
    Private Korekce As Byte = 10
    'tisk
    Private itm As Integer ' hodnota v ListView
    Private s As Integer


    ''' <summary>
    ''' Previews the selected tab at full screen; the preview raises BeginPrint and PrintPage like a
    ''' real print job, so itm starts at 0 again. The dialog is disposed in Finally even if showing
    ''' it throws.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PPD As New PrintPreviewDialog
        Try
            PPD.UseAntiAlias = True
            PPD.Document = PrintDocument1
            PPD.WindowState = FormWindowState.Maximized
            PPD.ShowDialog()
        Catch
            StandardChyba()
        Finally
            PPD.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sends the document straight to the default printer with the current page settings, with no
    ''' dialog shown.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Prints only when the user confirms the print dialog; Cancel or any other result prints
    ''' nothing.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Select Case PrintDialog1.ShowDialog()
                Case DialogResult.OK
                    ' The dialog shares PrintDocument1, so any orientation chosen there is read
                    ' back here before printing.
                    tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                    PrintDocument1.Print()
            End Select
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the three tables in code. Captions are looked up under keys of the form Language
    ''' &amp; "/Tab_Diody/" plus a name, and the same "Column02" key is reused for the equivalent
    ''' column in every list.
    ''' </summary>
    Private Sub NahrajList()
        Dim mPath As String = Language & "/Tab_Diody/"
        TabPage1.Text = Translate(mPath & "TabPage01", "Univerzální diody")
        TabPage2.Text = Translate(mPath & "TabPage02", "Usměrňovací diody")
        TabPage3.Text = Translate(mPath & "TabPage03", "Zenerovy diody")
        With ListView1
            ' Columns 0 and 3 have empty captions and are sized to 0 further down, so only the
            ' Tesla and equivalent columns show.
            .Columns.Item(0).Text = String.Empty
            .Columns.Item(1).Text = "Tesla"
            .Columns.Item(2).Text = Translate(mPath & "Column02", "Ekvivalent")
            .Columns.Item(3).Text = String.Empty
            ' Each row is added with empty main text, and then two sub-items follow, which land at
            ' SubItems indexes 1 and 2 because index 0 is the item's own text. The Items.Item(n)
            ' indexes must match the order of the Add calls.
            .Items.Add("")
            .Items.Item(0).SubItems.Add("KA206")
            .Items.Item(0).SubItems.Add("1N4148")
            .Items.Add("")
            .Items.Item(1).SubItems.Add("KA261")
            .Items.Item(1).SubItems.Add("1N4148")
            .Items.Add("")
            .Items.Item(2).SubItems.Add("KA262")
            .Items.Item(2).SubItems.Add("1N4148")
            .Items.Add("")
            .Items.Item(3).SubItems.Add("KA263")
            .Items.Item(3).SubItems.Add("1N4148")
            .Items.Add("")
            .Items.Item(4).SubItems.Add("KA264")
            .Items.Item(4).SubItems.Add("1N4148")
            .Items.Add("")
            .Items.Item(5).SubItems.Add("KA265")
            .Items.Item(5).SubItems.Add("1N4148")
            .Items.Add("")
            .Items.Item(6).SubItems.Add("KA266")
            .Items.Item(6).SubItems.Add("1N4148")
            .Items.Add("")
            .Items.Item(7).SubItems.Add("KA267")
            .Items.Item(7).SubItems.Add("1N4148")
            ' A width of -2 makes WinForms autosize the column to fit its header and content.
            ' These sizes then feed W1 and W2 in BeginPrint, so longer texts widen the printed
            ' columns too.
            .Columns(0).Width = 0
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = 0
        End With

        With ListView2
            .Columns.Item(0).Text = String.Empty
            .Columns.Item(1).Text = "Tesla"
            .Columns.Item(2).Text = Translate(mPath & "Column02", "Ekvivalent")
            .Columns.Item(3).Text = String.Empty
            .Items.Add("")
            .Items.Item(0).SubItems.Add("KY130")
            .Items.Item(0).SubItems.Add("1N4007")
            .Items.Add("")
            .Items.Item(1).SubItems.Add("KY132")
            .Items.Item(1).SubItems.Add("1N4007")
            .Items.Add("")
            .Items.Item(2).SubItems.Add("KY701")
            .Items.Item(2).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(3).SubItems.Add("KY702")
            .Items.Item(3).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(4).SubItems.Add("KY703")
            .Items.Item(4).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(5).SubItems.Add("KY704")
            .Items.Item(5).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(6).SubItems.Add("KY705")
            .Items.Item(6).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(7).SubItems.Add("KY706")
            .Items.Item(7).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(8).SubItems.Add("KY721")
            .Items.Item(8).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(9).SubItems.Add("KY722")
            .Items.Item(9).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(10).SubItems.Add("KY723")
            .Items.Item(10).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(11).SubItems.Add("KY724")
            .Items.Item(11).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(12).SubItems.Add("KY725")
            .Items.Item(12).SubItems.Add("1N5408")
            .Items.Add("")
            .Items.Item(13).SubItems.Add("KY726")
            .Items.Item(13).SubItems.Add("1N5408")
            .Columns(0).Width = 0
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = 0
        End With

        With ListView3
            .Columns.Item(0).Text = String.Empty
            .Columns.Item(1).Text = "Tesla"
            .Columns.Item(2).Text = Translate(mPath & "Column02", "Ekvivalent")
            .Columns.Item(3).Text = String.Empty
            .Items.Add("")
            .Items.Item(0).SubItems.Add("KZ140")
            .Items.Item(0).SubItems.Add("BZX83V003.0")
            .Items.Add("")
            .Items.Item(1).SubItems.Add("KZ141")
            .Items.Item(1).SubItems.Add("BZX83V005.1")
            .Items.Add("")
            .Items.Item(2).SubItems.Add("KZ206/xx")
            .Items.Item(2).SubItems.Add("BZX85Vxx, BZYxx")
            .Columns(0).Width = 0
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = 0
        End With
    End Sub

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The module icon is taken from the main window's image list at index 4; PrintPage later
        ' uses this image and its size for the page title.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images.Item(4)

        ' The lists are filled before a tab is selected, so the chosen tab shows a complete table
        ' at once.
        NahrajList()

        ' Restores the tab saved by TabControl1_Selected. "0" and "1" pick the first two tabs; any
        ' other value read from the setting, including an empty one, selects the third tab.
        If ReadSetting("Setting\Tabulky_Diody", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        ElseIf ReadSetting("Setting\Tabulky_Diody", "TabPage") = "1" Then
            TabControl1.SelectTab(1)
        Else
            TabControl1.SelectTab(2)
        End If
    End Sub


    ''' <summary>
    ''' Runs once per print or preview job before the first page. It names the job after the product
    ''' and the form label, applies the shared margins, computes the column geometry and resets the
    ''' row cursor.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        'height and width of document
        With PrintDocument1.DefaultPageSettings
            ' Margins come from shared values that are not set in this form; in PageSettings they
            ' are hundredths of an inch, the same unit as PaperSize.
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom

            ' For example, a paper width of 827 with margins of 50 on each side gives a pageWidth
            ' of 727.
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            'get number of columns and set position
            MaxColums = 2
            X1 = .Margins.Left
            ' Converting the Double product back to Integer rounds it. For example, a column 100
            ' wide gives 100 * 1.4 + 10 = 150; a column 75 wide gives 105 + 10 = 115.
            W1 = Me.ListView1.Columns(1).Width * 1.4 + Korekce
            W2 = Me.ListView1.Columns(2).Width * 1.4 + Korekce
            X0 = .Margins.Left
            ' X01 and X02 are set to the middle of each on-screen column, offset from the left
            ' margin (a 100-wide column gives X1 + 50).
            X01 = X1 + (Me.ListView1.Columns(1).Width / 2)
            X02 = X1 + W1 + (Me.ListView1.Columns(2).Width / 2)
        End With

        'For Landscape page layout
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings
                'Use this if Landscape
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                'get number of columns and set position
                X1 = .Margins.Left
                W1 = Me.ListView1.Columns(1).Width * 1.4 + Korekce
                W2 = Me.ListView1.Columns(2).Width * 1.4 + Korekce
                X0 = .Margins.Left
                X01 = X1 + (Me.ListView1.Columns(1).Width / 2)
                X02 = X1 + W1 + (Me.ListView1.Columns(2).Width / 2)
            End With
        End If
        ' Resetting the row cursor here makes each new job, including a preview after an earlier
        ' print, start from the first row.
        itm = 0
    End Sub

    ''' <summary>
    ''' Called once per page. Which tab is selected decides which ListView is printed. The method
    ''' sets e.HasMorePages to True and returns early when Y passes the page threshold; otherwise it
    ''' prints the remaining rows, the footer and sets HasMorePages to False.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim bounds As Rectangle = e.MarginBounds
        s = s + 1
        Dim pageSize As New SizeF
        Dim i As Integer                            'loop counter
        Dim text As String
        Dim shten As Rectangle

        'draw columns
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        ' The title is the form label plus the tab caption, placed 5 units to the right of the
        ' icon and centred vertically on it (icon top + half the icon height - half the font
        ' height).
        e.Graphics.DrawString(Me.Label1.Text & " - " & TabControl1.SelectedTab.Text, Me.tableFont, Brushes.Black, bounds.Left + Me.ModulIcon.Width + 5, bounds.Top + Me.ModulIcon.Height / 2 - Me.tableFont.Height / 2)
        shten = New Rectangle(bounds.Left, bounds.Top, Me.ModulIcon.Width, Me.ModulIcon.Height)
        e.Graphics.DrawImage(Me.ModulIcon.Image, shten)
        Dim mPen As New Pen(Color.Black, 3)
        ' A 3-unit-wide black rule across the full margin width, 5 units below the icon, separates
        ' the title from the table.
        e.Graphics.DrawLine(mPen, bounds.Left, bounds.Top + Me.ModulIcon.Height + 5, bounds.Width + bounds.Left, bounds.Top + Me.ModulIcon.Height + 5)
        'reset position
        Y = bounds.Top + Me.ModulIcon.Height + 30
        ' Print/Draw content here
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            'print header.            
            For i = 1 To MaxColums
                ' Header captions start at X1 and step right by W1 each time, so X1 is left
                ' advanced after the loop; it goes back to the left margin only at a page break or
                ' in the next BeginPrint.
                e.Graphics.DrawString(Me.ListView1.Columns.Item(i).Text, headerFont, Brushes.Black, X1, Y)
                X1 = X1 + W1
            Next i
            'move down                       
            Y = Y + 20

            mPen.Dispose()
            mPen = Pens.Black
            ' The header underline runs from the left margin to X0 + W1 + W2 - 2 * Korekce; with
            ' X0 = 100 and W1 = W2 = 150 it ends at 380.
            e.Graphics.DrawLine(mPen, bounds.Left, Y, X0 + W1 + W2 - 2 * Korekce, Y)
            'move down                       
            Y = Y + 10
            'do until end of page.
            While (itm < (Me.ListView1.Items.Count))

                'print sloupec 0
                text = Me.ListView1.Items.Item(itm).Text
                ' Column 0 text is always the empty string added in NahrajList, so this draws
                ' nothing visible at X0.
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0, Y)
                'print sloupec 1
                text = Me.ListView1.Items.Item(itm).SubItems().Item(1).Text
                ' The Tesla code is drawn at the left margin X0, and the equivalent part one W1 to
                ' the right of it.
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0, Y)
                'print sloupec 2
                text = Me.ListView1.Items.Item(itm).SubItems().Item(2).Text
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0 + W1, Y)
                e.Graphics.DrawLine(Pens.Silver, bounds.Left, Y + 5 + Me.itemFont.Height, X0 + W1 + W2 - 2 * Korekce, Y + 5 + Me.itemFont.Height)
                'move down                       
                Y = Y + (itemFont.Height + 10)
                'start on a new page?
                If Y >= (0.9 * (pageHeight + bounds.Top)) Then
                    'Print a footer  
                    e.HasMorePages = True
                    'reset x-position
                    X1 = PrintDocument1.DefaultPageSettings.Margins.Left
                    ' This branch runs once Y reaches 0.9 * (pageHeight + bounds.Top). With a
                    ' pageHeight of 1000 and a top margin of 100 that is 990; with rows of
                    ' itemFont.Height + 10, say 26, the page takes rows until Y passes that value.
                    mPen = Pens.Black
                    ' The footer rule sits 28 units above the bottom margin, and its two texts 22
                    ' units above it.
                    e.Graphics.DrawLine(mPen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
                    pageSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, Me.itemFont, bounds.Width)
                    e.Graphics.DrawString(AppProductName & " " & AppVerze, Me.itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)

                    pageSize = e.Graphics.MeasureString(My.Application.Info.Copyright, Me.itemFont, bounds.Width)
                    e.Graphics.DrawString(My.Application.Info.Copyright, Me.itemFont, Brushes.Black, bounds.Width + bounds.Left - pageSize.Width, bounds.Top + bounds.Height - 22)

                    ' The row just drawn is counted before returning, so the next PrintPage call
                    ' starts with the following row instead of repeating it.
                    itm = itm + 1
                    Exit Sub
                End If
                itm = itm + 1
            End While
            ' The last page of the table draws the same footer as a page break does, but with a
            ' new 1-unit pen.
            mPen = New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mPen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
            pageSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, Me.itemFont, bounds.Width)
            e.Graphics.DrawString(AppProductName & " " & AppVerze, Me.itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)

            pageSize = e.Graphics.MeasureString(My.Application.Info.Copyright, Me.itemFont, bounds.Width)
            e.Graphics.DrawString(My.Application.Info.Copyright, Me.itemFont, Brushes.Black, bounds.Width + bounds.Left - pageSize.Width, bounds.Top + bounds.Height - 22)
            ' This extra increment leaves itm past the row count, so a later PrintPage call in the
            ' same job would print only the title and header until BeginPrint resets itm.
            itm = itm + 1

        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            'print header.            
            For i = 1 To MaxColums
                ' The rectifier tab repeats the first tab's layout with ListView2's rows, still
                ' using widths measured from ListView1.
                e.Graphics.DrawString(Me.ListView2.Columns.Item(i).Text, headerFont, Brushes.Black, X1, Y)
                X1 = X1 + W1
            Next i
            'move down                       
            Y = Y + 20

            mPen.Dispose()
            mPen = Pens.Black
            ' On this tab the underline and row lines end one Korekce shorter than W1 + W2 (390 in
            ' the example above).
            e.Graphics.DrawLine(mPen, bounds.Left, Y, X0 + W1 + W2 - Korekce, Y)
            'move down                       
            Y = Y + 10
            'do until end of page.
            While (itm < (Me.ListView2.Items.Count))

                'print sloupec 0
                text = Me.ListView2.Items.Item(itm).Text
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0, Y)
                'print sloupec 1
                text = Me.ListView2.Items.Item(itm).SubItems().Item(1).Text
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0, Y)
                'print sloupec 2
                text = Me.ListView2.Items.Item(itm).SubItems().Item(2).Text
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0 + W1, Y)
                e.Graphics.DrawLine(Pens.Silver, bounds.Left, Y + 5 + Me.itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + Me.itemFont.Height)
                'move down                       
                Y = Y + (itemFont.Height + 10)
                'start on a new page?
                If Y >= (0.9 * (pageHeight + bounds.Top)) Then
                    'Print a footer  
                    e.HasMorePages = True
                    'reset x-position
                    X1 = PrintDocument1.DefaultPageSettings.Margins.Left
                    mPen = Pens.Black
                    e.Graphics.DrawLine(mPen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
                    pageSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, Me.itemFont, bounds.Width)
                    e.Graphics.DrawString(AppProductName & " " & AppVerze, Me.itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)

                    pageSize = e.Graphics.MeasureString(My.Application.Info.Copyright, Me.itemFont, bounds.Width)
                    e.Graphics.DrawString(My.Application.Info.Copyright, Me.itemFont, Brushes.Black, bounds.Width + bounds.Left - pageSize.Width, bounds.Top + bounds.Height - 22)

                    itm = itm + 1
                    Exit Sub
                End If
                itm = itm + 1
            End While
            mPen = New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mPen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
            pageSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, Me.itemFont, bounds.Width)
            e.Graphics.DrawString(AppProductName & " " & AppVerze, Me.itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)

            pageSize = e.Graphics.MeasureString(My.Application.Info.Copyright, Me.itemFont, bounds.Width)
            e.Graphics.DrawString(My.Application.Info.Copyright, Me.itemFont, Brushes.Black, bounds.Width + bounds.Left - pageSize.Width, bounds.Top + bounds.Height - 22)
            itm = itm + 1

        ElseIf TabControl1.SelectedTab.Name = "TabPage3" Then
            'print header.            
            For i = 1 To MaxColums
                ' The Zener tab follows the same layout with ListView3's rows.
                e.Graphics.DrawString(Me.ListView3.Columns.Item(i).Text, headerFont, Brushes.Black, X1, Y)
                X1 = X1 + W1
            Next i
            'move down                       
            Y = Y + 20

            mPen.Dispose()
            mPen = Pens.Black
            ' Here the lines are 3 * Korekce longer than W1 + W2 (430 in the example), which
            ' leaves room for the longer equivalent text in the last row.
            e.Graphics.DrawLine(mPen, bounds.Left, Y, X0 + W1 + W2 + 3 * Korekce, Y)
            'move down                       
            Y = Y + 10
            'do until end of page.
            While (itm < (Me.ListView3.Items.Count))

                'print sloupec 0
                text = Me.ListView3.Items.Item(itm).Text
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0, Y)
                'print sloupec 1
                text = Me.ListView3.Items.Item(itm).SubItems().Item(1).Text
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0, Y)
                'print sloupec 2
                text = Me.ListView3.Items.Item(itm).SubItems().Item(2).Text
                e.Graphics.DrawString(text, itemFont, Brushes.Black, X0 + W1, Y)
                e.Graphics.DrawLine(Pens.Silver, bounds.Left, Y + 5 + Me.itemFont.Height, X0 + W1 + W2 + 3 * Korekce, Y + 5 + Me.itemFont.Height)
                'move down                       
                Y = Y + (itemFont.Height + 10)
                'start on a new page?
                If Y >= (0.9 * (pageHeight + bounds.Top)) Then
                    'Print a footer  
                    e.HasMorePages = True
                    'reset x-position
                    X1 = PrintDocument1.DefaultPageSettings.Margins.Left
                    mPen = Pens.Black
                    e.Graphics.DrawLine(mPen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
                    pageSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, Me.itemFont, bounds.Width)
                    e.Graphics.DrawString(AppProductName & " " & AppVerze, Me.itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)

                    pageSize = e.Graphics.MeasureString(My.Application.Info.Copyright, Me.itemFont, bounds.Width)
                    e.Graphics.DrawString(My.Application.Info.Copyright, Me.itemFont, Brushes.Black, bounds.Width + bounds.Left - pageSize.Width, bounds.Top + bounds.Height - 22)

                    itm = itm + 1
                    Exit Sub
                End If
                itm = itm + 1
            End While
            mPen = New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mPen, bounds.Left, bounds.Top + bounds.Height - 28, bounds.Width + bounds.Left, bounds.Top + bounds.Height - 28)
            pageSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, Me.itemFont, bounds.Width)
            e.Graphics.DrawString(AppProductName & " " & AppVerze, Me.itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)

            pageSize = e.Graphics.MeasureString(My.Application.Info.Copyright, Me.itemFont, bounds.Width)
            e.Graphics.DrawString(My.Application.Info.Copyright, Me.itemFont, Brushes.Black, bounds.Width + bounds.Left - pageSize.Width, bounds.Top + bounds.Height - 22)
            itm = itm + 1
        End If
        mPen.Dispose()
        ' Reached only after the selected list has printed to the end, or when no tab name
        ' matched; the page-break paths return before this with HasMorePages still True.
        e.HasMorePages = False
    End Sub

    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        ' Stores the zero-based index as text under the same key that Modul_Load reads, so the
        ' next load opens on this tab.
        SaveSetting("Setting\Tabulky_Diody", "TabPage", e.TabPageIndex.ToString)
    End Sub

End Class
