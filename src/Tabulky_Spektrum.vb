' Shows a fixed table of electromagnetic spectrum bands in a ListView and prints or previews it as
' a ruled table under a title and icon. Load fills the list and auto-sizes its columns. Each of
' the three print entry points hands PrintDocument1 to the printing system, which raises
' BeginPrint once per job and then PrintPage once per page. BeginPrint derives the printable area
' and column positions from the ListView's current column widths and resets itm and MaxColums.
' PrintPage reads and advances that shared state, so each page resumes at the row where the
' previous one stopped.
Imports System.Drawing.Printing

Public Class Tabulky_Spektrum

#Region " Tisk a náhled "
    ' velikost papíru
    ' šířka papíru
    Private pageWidth As Int32

    ' výška papíru
    Private pageHeight As Int32

    ' typ rozměru papíru, default je šířka - landscape
    Private tLandscape As Boolean = True

    ' Column header variables
    Private MaxColums As Integer

    Private X As Integer
    ''' <summary>
    ''' Left x of each printed column: X0 and X01 sit at the left margin and X02 to X04 are running
    ''' sums of W1 to W3; for example, margin 50 with W1 = 220, W2 = 300 and W3 = 150 gives X02 =
    ''' 270, X03 = 570 and X04 = 720.
    ''' </summary>
    Private X0 As Integer
    Private X01 As Integer
    Private X02 As Integer
    Private X03 As Integer
    Private X04 As Integer

    ''' <summary>
    ''' Moving x cursor for the header row. PrintPage advances it past each header it draws and
    ''' returns it to the left margin only at a page break; BeginPrint resets it for every job.
    ''' </summary>
    Private X1 As Integer
    Private X11 As Integer
    Private X2 As Integer

    Private W0 As Integer
    ''' <summary>
    ''' Printed widths of ListView columns 1 to 4, set in BeginPrint as the screen width times 1.4
    ''' plus Korekce.
    ''' </summary>
    Private W1 As Integer
    Private W2 As Integer
    Private W3 As Integer
    Private W4 As Integer

    ''' <summary>
    ''' Vertical cursor on the current page; each PrintPage call restarts it below the title and
    ''' moves it down per row.
    ''' </summary>
    Private Y As Integer

    Private tableFont As Font = New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As Font = New Font("Arial", 10, FontStyle.Bold)
    Private itemFont As Font = New Font("Arial", 10)

    ''' <summary>
    ''' Padding added to every printed column width and subtracted again where rule lines end, so
    ''' lines stop at the text rather than at the padding.
    ''' </summary>
    Private Korekce As Byte = 10

    ''' <summary>
    ''' Previewing runs the whole BeginPrint/PrintPage cycle, and each call gets a fresh dialog that
    ''' is disposed even when showing it fails.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PrintPreviewDialog1 As New PrintPreviewDialog

        Try
            With PrintPreviewDialog1
                .UseAntiAlias = True
                .Document = PrintDocument1
                .WindowState = FormWindowState.Maximized
                .ShowDialog()
            End With
        Catch
            StandardChyba()
        Finally
            PrintPreviewDialog1.Dispose()
        End Try
    End Sub
    Public Sub Tisk()
        Try
            ' Prints straight away with the document's current printer settings and shows no
            ' dialog.
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim pDialog As DialogResult = PrintDialog1.ShowDialog()
            If pDialog = DialogResult.OK Then
                ' The chosen orientation is copied before printing; BeginPrint reads the
                ' orientation again from DefaultPageSettings.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If

        Catch
            StandardChyba()
        End Try
    End Sub
#End Region

#Region " Funkce pro zobrazení "

    ''' <summary>
    ''' Fills the list by index: each row is added empty and then addressed as Items(n), so the
    ''' ListView must be empty when this runs, or the subitems land on earlier rows.
    ''' </summary>
    Private Sub NahrajList()
        Dim Jazyk1 As String = Language & "/Tab_Spektrum/"
        Dim Jazyk2 As String = Language & "/Global/"
        Dim Jazyk3 As String = Language & "/Tab_Jednotky/"
        Dim Jazyk4 As String = Language & "/Veliciny_Frekvence/"

        TabPage1.Text = Translate(Jazyk2 & "Node057", "Elektromagnetické spektrum")

        With ListView1
            ' Columns 0 and 5 get no header and are hidden below; row text goes into column 0 and
            ' stays empty, so the visible data lives in subitems 1 to 4.
            .Columns.Item(0).Text = String.Empty
            .Columns.Item(1).Text = Translate(Jazyk1 & "Column01", "České označení")
            .Columns.Item(2).Text = Translate(Jazyk1 & "Column02", "Anglické označení")
            .Columns.Item(3).Text = Translate(Jazyk3 & "Row0502", "Frekvence")
            .Columns.Item(4).Text = Translate(Jazyk4 & "Check02", "Vlnová délka")
            .Columns.Item(5).Text = String.Empty

            .Items.Add("")
            .Items(0).SubItems.Add("Extrémně dlouhé vlny")
            .Items(0).SubItems.Add("Extremely Low Frequency (ELF)")
            .Items(0).SubItems.Add("0,3 - 3 KHz")
            .Items(0).SubItems.Add("1000 - 100 Km")
            .Items.Add("")
            .Items(1).SubItems.Add("Velmi dlouhé vlny (VDV)")
            .Items(1).SubItems.Add("Very Low Frequency (VLF)")
            .Items(1).SubItems.Add("3 - 30 KHz")
            .Items(1).SubItems.Add("100 - 10 Km")
            .Items.Add("")
            .Items(2).SubItems.Add("Dlouhé vlny (DV)")
            .Items(2).SubItems.Add("Low Frequency (LF)")
            .Items(2).SubItems.Add("30 - 300 KHz")
            .Items(2).SubItems.Add("10 - 1 Km")
            .Items.Add("")
            .Items(3).SubItems.Add("Střední vlny (SV)")
            .Items(3).SubItems.Add("Medium Frequency (MF)")
            .Items(3).SubItems.Add("0,3 - 3 MHz")
            .Items(3).SubItems.Add("1 - 0,1 Km")
            .Items.Add("")
            .Items(4).SubItems.Add("Krátké vlny (KV)")
            .Items(4).SubItems.Add("High Frequency (HF)")
            .Items(4).SubItems.Add("3 - 30 MHz")
            .Items(4).SubItems.Add("100 - 10 m")
            .Items.Add("")
            .Items(5).SubItems.Add("Velmi krátké vlny (VKV)")
            .Items(5).SubItems.Add("Very High Frequency (VHF)")
            .Items(5).SubItems.Add("30 - 300 MHz")
            .Items(5).SubItems.Add("10 - 1 m")
            .Items.Add("")
            .Items(6).SubItems.Add("Ultra krátké vlny (UKV)")
            .Items(6).SubItems.Add("Ultra High Frequency (UHF)")
            .Items(6).SubItems.Add("0,3 - 3 GHz")
            .Items(6).SubItems.Add("1 - 0,1 m")
            .Items.Add("")
            .Items(7).SubItems.Add("Mikrovlny")
            .Items(7).SubItems.Add("Super High Frequency (SHF)")
            .Items(7).SubItems.Add("3 - 30 GHz")
            .Items(7).SubItems.Add("100 - 10 mm")
            .Items.Add("")
            .Items(8).SubItems.Add("Mikrovlny")
            .Items(8).SubItems.Add("Extremely High Frequency (EHF)")
            .Items(8).SubItems.Add("30 - 300 GHz")
            .Items(8).SubItems.Add("10 - 1 mm")
            .Items.Add("")
            .Items(9).SubItems.Add("Infračervené záření")
            .Items(9).SubItems.Add("Infra Red (IR)")
            .Items(9).SubItems.Add("300 GHz - 400 THz")
            .Items(9).SubItems.Add("1 mm - 1 μm")
            .Items.Add("")
            .Items(10).SubItems.Add("Viditelné záření")
            .Items(10).SubItems.Add("Visible (VIS)")
            .Items(10).SubItems.Add("400 - 800 THz")
            .Items(10).SubItems.Add("800 - 400 nm")
            .Items.Add("")
            .Items(11).SubItems.Add("Ultrafialové záření")
            .Items(11).SubItems.Add("Ultra Violet (UV)")
            .Items(11).SubItems.Add("800 THz - 10 PHz")
            .Items(11).SubItems.Add("400 - 10 nm")
            .Items.Add("")
            .Items(12).SubItems.Add("Rentgenovo záření")
            .Items(12).SubItems.Add("X-Rays")
            .Items(12).SubItems.Add("10 PHz - 10 EHz")
            .Items(12).SubItems.Add("10 - 0,1 nm")
            .Items.Add("")
            .Items(13).SubItems.Add("Gama záření")
            .Items(13).SubItems.Add("Gamma Rays")
            .Items(13).SubItems.Add("10 - 1000000 EHz")
            .Items(13).SubItems.Add("0,1 nm - 0,01 pm")

            ' Width -2 asks the ListView to auto-size columns 1 to 4; BeginPrint later scales
            ' these widths to lay out the printout.
            .Columns.Item(0).Width = 0
            .Columns.Item(1).Width = -2
            .Columns.Item(2).Width = -2
            .Columns.Item(3).Width = -2
            .Columns.Item(4).Width = -2
            .Columns.Item(5).Width = 0
        End With
    End Sub

#End Region

    Private Sub Modul_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The same icon is drawn at the top of every printed page, and its size sets where the
        ' title, top rule and table start.
        ModulIcon.Image = My.Forms.MDIEasyElectro.ModulIcon.Images.Item(56)
        NahrajList()
    End Sub


    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Runs once per print or preview job, before the first page, and prepares all layout state
        ' that PrintPage relies on.
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        Dim ps As PageSettings = PrintDocument1.DefaultPageSettings

        ps.Margins.Left = tLeft
        ps.Margins.Top = tTop
        ps.Margins.Right = tRight
        ps.Margins.Bottom = tbottom

        ' Printable size in the page-settings units, paper minus margins; PaperSize is given in
        ' portrait, hence the swap in the landscape branch.
        pageWidth = ps.PaperSize.Width - ps.Margins.Left - ps.Margins.Right
        pageHeight = ps.PaperSize.Height - ps.Margins.Top - ps.Margins.Bottom

        'Set up table for portrait
        MaxColums = 4

        X1 = ps.Margins.Left

        ' Example: a 150-wide column gives 150 * 1.4 + 10 = 220; a 151-wide one gives 221.4 + 10,
        ' which is stored in the Integer as 221.
        W1 = ListView1.Columns(1).Width * 1.4 + Korekce
        W2 = ListView1.Columns(2).Width * 1.4 + Korekce
        W3 = ListView1.Columns(3).Width * 1.4 + Korekce
        W4 = ListView1.Columns(4).Width * 1.4 + Korekce

        X0 = ps.Margins.Left
        X01 = X1
        X02 = X1 + W1
        X03 = X1 + W1 + W2
        X04 = X1 + W1 + W2 + W3

        ' Landscape swaps paper width and height for the printable area; the column widths and
        ' offsets come out the same as in the portrait branch.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            'Adjust For Landscape
            ps = PrintDocument1.DefaultPageSettings
            pageWidth = ps.PaperSize.Height - ps.Margins.Left - ps.Margins.Right
            pageHeight = ps.PaperSize.Width - ps.Margins.Top - ps.Margins.Bottom

            X1 = ps.Margins.Left
            W1 = ListView1.Columns(1).Width * 1.4 + Korekce
            W2 = ListView1.Columns(2).Width * 1.4 + Korekce
            W3 = ListView1.Columns(3).Width * 1.4 + Korekce
            W4 = ListView1.Columns(4).Width * 1.4 + Korekce

            X0 = ps.Margins.Left
            X01 = X1
            X02 = X1 + W1
            X03 = X1 + W1 + W2
            X04 = X1 + W1 + W2 + W3
        End If

        ' Restarts the row cursor so that a print after a preview, or a second preview, begins
        ' again at the first row.
        itm = 0
    End Sub

    ''' <summary>
    ''' Index of the next ListView row to print, kept between PrintPage calls so multi-page output
    ''' continues where it stopped.
    ''' </summary>
    Dim itm As Integer
    Dim ab As Integer
    ''' <summary>
    ''' Draws one page: title, icon and heavy rule, then column headers and as many rows as fit. It
    ''' sets HasMorePages to request another call when rows remain.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim o As Integer

        ' proměné obsahující velikost stránky Papír - Okraje
        Dim pageMars As Rectangle = e.MarginBounds
        ab += 1

        'Display Detail listing
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        'Draw title at top of page
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, pageMars.Left + ModulIcon.Width + 5, pageMars.Top + ModulIcon.Height / 2 - (tableFont.Height / 2))

        'Draw formater picture
        Dim r As New Rectangle(pageMars.Left, pageMars.Top, ModulIcon.Width, ModulIcon.Height)
        ' The title is drawn to the right of the icon and centred on the icon's height (top + icon
        ' height / 2 - font height / 2).
        e.Graphics.DrawImage(ModulIcon.Image, r)

        'Draw formater line
        Dim p As New Pen(Color.Black, 3)
        e.Graphics.DrawLine(p, pageMars.Left, pageMars.Top + ModulIcon.Height + 5, pageMars.Width + pageMars.Left, pageMars.Top + ModulIcon.Height + 5)
        ' The table starts 30 units below the heavy rule under the icon.
        Y = pageMars.Top + ModulIcon.Height + 30

        ' Only the first tab has a printable table; for any other selected tab the page holds just
        ' the title, icon and rule.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' After drawing header o, X1 moves past it, and the loop stops if the next column
            ' would reach the right edge. MaxColums then shrinks to o and stays at that value for
            ' every later row and page of the job. Example: with X1 = 720 after column 3, W4 = 220
            ' and a right edge of 1050, 940 is less than 1050, so column 4 still prints.
            For o = 1 To MaxColums
                'Display coulmn header
                e.Graphics.DrawString(ListView1.Columns(o).Text, headerFont, Brushes.Black, X1, Y)
                If o = 1 Then
                    X1 = X1 + W1
                    If X1 + W2 >= pageWidth + pageMars.Left Then
                        MaxColums = o
                        Exit For
                    End If
                ElseIf o = 2 Then
                    X1 = X1 + W2
                    If X1 + W3 >= pageWidth + pageMars.Left Then
                        MaxColums = o
                        Exit For
                    End If
                ElseIf o = 3 Then
                    X1 = X1 + W3
                    If X1 + W4 >= pageWidth + pageMars.Left Then
                        MaxColums = o
                        Exit For
                    End If
                End If
            Next

            Y += 20
            ' The thin rule under the headers ends at the last printed column minus its Korekce
            ' padding.
            p.Width = 1

            'horní čára
            If MaxColums = 1 Then
                e.Graphics.DrawLine(p, pageMars.Left, Y, X0 + W1 - Korekce, Y)
            ElseIf MaxColums = 2 Then
                e.Graphics.DrawLine(p, pageMars.Left, Y, X0 + W1 + W2 - Korekce, Y)
            ElseIf MaxColums = 3 Then
                e.Graphics.DrawLine(p, pageMars.Left, Y, X0 + W1 + W2 + W3 - Korekce, Y)
            ElseIf MaxColums = 4 Then
                e.Graphics.DrawLine(p, pageMars.Left, Y, X0 + W1 + W2 + W3 + W4 - Korekce, Y)
            End If

            Y += 10

            ' Each loop pass prints one row, draws its silver separator and moves Y down by the
            ' font height plus 10.
            While itm < ListView1.Items.Count
                'display row
                Dim line As String = ListView1.Items(itm).Text

                ' Prints the item's own text, which is always empty, at the left margin.
                e.Graphics.DrawString(line, itemFont, Brushes.Black, X0, Y)

                ' Only the first MaxColums subitems are printed, each at its fixed column offset.
                For o = 1 To MaxColums
                    If o = 1 Then
                        line = ListView1.Items(itm).SubItems(1).Text
                        e.Graphics.DrawString(line, itemFont, Brushes.Black, X01, Y)
                    ElseIf o = 2 Then
                        line = ListView1.Items(itm).SubItems(2).Text
                        e.Graphics.DrawString(line, itemFont, Brushes.Black, X02, Y)
                    ElseIf o = 3 Then
                        line = ListView1.Items(itm).SubItems(3).Text
                        e.Graphics.DrawString(line, itemFont, Brushes.Black, X03, Y)
                    ElseIf o = 4 Then
                        line = ListView1.Items(itm).SubItems(4).Text
                        e.Graphics.DrawString(line, itemFont, Brushes.Black, X04, Y)
                    End If
                Next

                If MaxColums = 1 Then
                    e.Graphics.DrawLine(Pens.Silver, pageMars.Left, Y + 5 + itemFont.Height, X0 + W1 - Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 2 Then
                    e.Graphics.DrawLine(Pens.Silver, pageMars.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 3 Then
                    e.Graphics.DrawLine(Pens.Silver, pageMars.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 4 Then
                    e.Graphics.DrawLine(Pens.Silver, pageMars.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - Korekce, Y + 5 + itemFont.Height)
                End If
                Y += itemFont.Height + 10


                'Check page end
                If Y >= 0.9 * (pageHeight + pageMars.Top) Then
                    ' Breaks the page once Y passes 90% of the bottom margin line; for example, a
                    ' printable height of 1000 and a top margin of 50 break at Y >= 945. The
                    ' footer is drawn, the row cursor moves on, and the method returns early.
                    e.HasMorePages = True

                    ' Returns the header cursor to the left margin, because the next page draws
                    ' its headers again from the left.
                    X1 = PrintDocument1.DefaultPageSettings.Margins.Left
                    p.Width = 1
                    e.Graphics.DrawLine(p, pageMars.Left, pageMars.Top + pageMars.Height - 28, pageMars.Width + pageMars.Left, pageMars.Top + pageMars.Height - 28)

                    'Draw program name and copyright at bottom of page
                    Dim msrSize2 As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, pageMars.Width)
                    e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, pageMars.Left, pageMars.Top + pageMars.Height - 22)
                    Dim Verze As String = My.Application.Info.Copyright
                    Dim msrSize As SizeF = e.Graphics.MeasureString(Verze, itemFont, pageMars.Width)
                    e.Graphics.DrawString(Verze, itemFont, Brushes.Black, (pageMars.Width + pageMars.Left) - (msrSize.Width), pageMars.Top + pageMars.Height - 22)

                    ' The row just printed must be counted here because the early exit skips the
                    ' increment at the end of the loop.
                    itm += 1
                    p.Dispose()
                    Exit Sub
                End If

                itm += 1
            End While

            p.Width = 1
            ' Last page: the same footer as at a page break, drawn after the final row.
            e.Graphics.DrawLine(p, pageMars.Left, pageMars.Top + pageMars.Height - 28, pageMars.Width + pageMars.Left, pageMars.Top + pageMars.Height - 28)

            'Draw program name and copyright at bottom of page
            Dim msrSize3 As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, pageMars.Width)
            e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, pageMars.Left, pageMars.Top + pageMars.Height - 22)
            Dim Verze2 As String = My.Application.Info.Copyright
            Dim msrSize5 As SizeF = e.Graphics.MeasureString(Verze2, itemFont, pageMars.Width)
            e.Graphics.DrawString(Verze2, itemFont, Brushes.Black, (pageMars.Width + pageMars.Left) - (msrSize5.Width), pageMars.Top + pageMars.Height - 22)
            itm += 1
        End If

        ' Ends the job, either after the last row or when the selected tab has no table to print.
        e.HasMorePages = False
        p.Dispose()
        Exit Sub
    End Sub

End Class
