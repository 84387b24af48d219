' Fills ListView1 with a fixed reference table for the 78xx/79xx family of voltage regulators and
' prints that table through PrintDocument1. The table lists the maximum input voltage for each
' output-voltage range, then tolerance and operating temperature. Loading the form builds the
' list, and TiskNahled, Tisk or TiskMenu start a print run. BeginPrint then works out the
' printable area and column geometry from the on-screen column widths and resets the row cursor
' itm. PrintPage draws the heading, as many columns as fit, and rows from itm onward, asking for
' another page when the page is nearly full. The two events share the X/W position fields,
' MaxColums, Y and itm, so BeginPrint must run before the first PrintPage.
Imports System.Drawing.Printing

Public Class Tabulky_Stabilizatory
    ''' <summary>
    ''' Printable width and height inside the margins, set in BeginPrint; landscape swaps the paper
    ''' sides.
    ''' </summary>
    Private pageWidth, pageHeight As Integer
    Private tLandscape As Boolean = True
    ''' <summary>
    ''' Number of table columns to print (1..6); PrintPage lowers it when the next column would
    ''' overrun the page width.
    ''' </summary>
    Private MaxColums As Integer
    ''' <summary>
    ''' X1 is the running pen position for column headers. X0 and X02..X06 are the fixed left edges
    ''' of the data columns, derived from the W widths in BeginPrint.
    ''' </summary>
    Private X, X0, X01, X02, X03, X04, X05, X06, X1, X11, X2 As Integer
    Private W0, W1, W2, W3, W4, W5, W6 As Integer
    Private Y As Integer
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Bold)
    Private itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' Padding added to every printed column width; three times this value (30) is trimmed from the
    ''' right end of each rule line.
    ''' </summary>
    Private Korekce As Byte = 10
    ''' <summary>
    ''' Index of the next ListView row to print, kept across PrintPage calls so each page continues
    ''' where the last one stopped.
    ''' </summary>
    Private itm As Integer

#Region "Tisk"
    Public Sub TiskNahled()

        ' The preview dialog is created per call and disposed in Finally, so it is released even
        ' if showing it throws.
        Dim dPRint As New PrintPreviewDialog()

        Try
            dPRint.UseAntiAlias = True
            dPRint.Document = PrintDocument1
            dPRint.WindowState = FormWindowState.Maximized
            dPRint.ShowDialog()

        Catch
            StandardChyba()
        Finally
            dPRint.Dispose()
        End Try

    End Sub

    Public Sub Tisk()
        Try
            ' Prints straight to the default printer without a dialog; any exception goes to
            ' StandardChyba.
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    Public Sub TiskMenu()

        Try

            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1

            Dim dr As DialogResult = PrintDialog1.ShowDialog
            If dr = DialogResult.OK Then
                ' Stores the orientation picked in the dialog. BeginPrint reads the orientation
                ' again from DefaultPageSettings when it lays out the page.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If

        Catch
            StandardChyba()
        End Try

    End Sub

#End Region

    Private Sub NahrajList()
        ' Prefix for the translation keys of this form; Translate falls back to the Czech text
        ' given as its second argument.
        Dim xLang As String = Language & "/Tab_Stabilizatory/"
     
        TabPage1.Text = Translate(xLang & "TabPage", "Maximální vstupní napětí") & " [V]"

        With ListView1
            ' Column 0 holds each item's empty main text and column 7 is unused; both are cleared
            ' here and hidden with zero width below.
            .Columns(0).Text = String.Empty
            .Columns(1).Text = "xx"
            .Columns(2).Text = "78xx"
            .Columns(3).Text = "79xx"
            .Columns(4).Text = "78Sxx"
            .Columns(5).Text = "78Lxx"
            .Columns(6).Text = "79Lxx"
            .Columns(7).Text = String.Empty

            .Items.Add("")
            ' Each row's SubItems(1) is its label and SubItems(2)..(6) are the values for 78xx,
            ' 79xx, 78Sxx, 78Lxx and 79Lxx, in header order. An empty string leaves that cell
            ' blank.
            .Items(0).SubItems.Add("05...12 V")
            .Items(0).SubItems.Add("35")
            .Items(0).SubItems.Add("-35")
            .Items(0).SubItems.Add("35")
            .Items(0).SubItems.Add("30")
            .Items(0).SubItems.Add("")

            .Items.Add("")
            .Items(1).SubItems.Add("(-)12...15 V")
            .Items(1).SubItems.Add("35")
            .Items(1).SubItems.Add("-35")
            .Items(1).SubItems.Add("35")
            .Items(1).SubItems.Add("30")
            .Items(1).SubItems.Add("")

            .Items.Add("")
            .Items(2).SubItems.Add("(-)15...18 V")
            .Items(2).SubItems.Add("")
            .Items(2).SubItems.Add("-35")
            .Items(2).SubItems.Add("35")
            .Items(2).SubItems.Add("")
            .Items(2).SubItems.Add("-35")

            .Items.Add("")
            .Items(3).SubItems.Add("18...24 V")
            .Items(3).SubItems.Add("")
            .Items(3).SubItems.Add("")
            .Items(3).SubItems.Add("")
            .Items(3).SubItems.Add("40")
            .Items(3).SubItems.Add("")

            .Items.Add("")
            .Items(4).SubItems.Add("-20 V")
            .Items(4).SubItems.Add("")
            .Items(4).SubItems.Add("-40")
            .Items(4).SubItems.Add("")
            .Items(4).SubItems.Add("")
            .Items(4).SubItems.Add("")

            .Items.Add("")
            .Items(5).SubItems.Add("(-)24 V")
            .Items(5).SubItems.Add("40")
            .Items(5).SubItems.Add("-40")
            .Items(5).SubItems.Add("40")
            .Items(5).SubItems.Add("")
            .Items(5).SubItems.Add("")

            .Items.Add("")
            .Items(6).SubItems.Add("-5...-9 V")
            .Items(6).SubItems.Add("")
            .Items(6).SubItems.Add("")
            .Items(6).SubItems.Add("")
            .Items(6).SubItems.Add("")
            .Items(6).SubItems.Add("-30")


            ' Doplnujici udaje
            .Items.Add("")
            ' Rows 7 and 8 add tolerance and temperature below the voltage rows. Row 8's longer
            ' range strings are shifted left when printed.
            .Items(7).SubItems.Add(Translate(xLang & "Item01", "Tolerance"))
            .Items(7).SubItems.Add("4%")
            .Items(7).SubItems.Add("4%")
            .Items(7).SubItems.Add("4%")
            .Items(7).SubItems.Add("5%")
            .Items(7).SubItems.Add("5%")

            .Items.Add("")
            .Items(8).SubItems.Add(Translate(xLang & "Item02", "Pracovní teplota") & " [°C]")
            .Items(8).SubItems.Add("-55...+150")
            .Items(8).SubItems.Add("0...+150")
            .Items(8).SubItems.Add("-55...+150")
            .Items(8).SubItems.Add("0...+125")
            .Items(8).SubItems.Add("0...+125")

            .Columns(0).Width = 0
            ' -2 is the WinForms autosize value. These measured widths are what BeginPrint later
            ' scales for the printed column layout.
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = -2
            .Columns(4).Width = -2
            .Columns(5).Width = -2
            .Columns(6).Width = -2
            .Columns(7).Width = 0
        End With

    End Sub

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the icon that PrintPage also draws, and uses for sizing, in the printed heading.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(6)
        NahrajList()
    End Sub

#Region "Stransky tisk"
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        ' nastaveni dokumetru
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        ' The margins are written into the default settings so that e.MarginBounds in PrintPage
        ' uses the same values as pageWidth and pageHeight.
        Dim ps As PageSettings = PrintDocument1.DefaultPageSettings
        ps.Margins.Left = tLeft
        ps.Margins.Top = tTop
        ps.Margins.Right = tRight
        ps.Margins.Bottom = tbottom

        pageWidth = ps.PaperSize.Width - ps.Margins.Left - ps.Margins.Right
        pageHeight = ps.PaperSize.Height - ps.Margins.Top - ps.Margins.Bottom

        ' Reset to all six columns for each print run, because an earlier page may have lowered
        ' it.
        MaxColums = 6

        ' definice sloupcu
        X1 = ps.Margins.Left
        ' Screen widths are scaled by 1.4 plus Korekce to get print widths. Column 1 also absorbs
        ' half of column 2's scaled width. Example: widths 100 and 40 give W1 = 140 + 10 + 28 =
        ' 178 and W2 = 56 + 10 = 66.
        W1 = ListView1.Columns(1).Width * 1.4 + Korekce + (ListView1.Columns(2).Width * 1.4) / 2
        W2 = ListView1.Columns(2).Width * 1.4 + Korekce
        W3 = ListView1.Columns(3).Width * 1.4 + Korekce
        W4 = ListView1.Columns(4).Width * 1.4 + Korekce
        W5 = ListView1.Columns(5).Width * 1.4 + Korekce
        W6 = ListView1.Columns(6).Width * 1.4 + Korekce

        X0 = ps.Margins.Left
        ' Assigning the Double results to Integer rounds them. X02..X06 add a further 5 or 10 of
        ' spacing to the summed widths.
        X01 = X1 + (ListView1.Columns(1).Width) / 2
        X02 = X1 + W1 + 10
        X03 = X1 + W1 + W2 + 5
        X04 = X1 + W1 + W2 + W3 + 10
        X05 = X1 + W1 + W2 + W3 + W4 + 10
        X06 = X1 + W1 + W2 + W3 + W4 + W5 + 10

        ' Nastaveni horizontal
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                ' definice sloupcu
                X1 = .Margins.Left
                W1 = ListView1.Columns(1).Width * 1.4 + Korekce + (ListView1.Columns(2).Width * 1.4) / 2
                W2 = ListView1.Columns(2).Width * 1.4 + Korekce
                W3 = ListView1.Columns(3).Width * 1.4 + Korekce
                W4 = ListView1.Columns(4).Width * 1.4 + Korekce
                W5 = ListView1.Columns(5).Width * 1.4 + Korekce
                W6 = ListView1.Columns(6).Width * 1.4 + Korekce

                X0 = .Margins.Left
                X01 = X1 + (ListView1.Columns(1).Width) / 2
                X02 = X1 + W1 + 10
                X03 = X1 + W1 + W2 + 5
                X04 = X1 + W1 + W2 + W3 + 10
                X05 = X1 + W1 + W2 + W3 + W4 + 10
                X06 = X1 + W1 + W2 + W3 + W4 + W5 + 10

            End With
        End If

        ' Restarts the row cursor so every preview or print begins at the first row.
        itm = 0
    End Sub

    Dim ac As Integer
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim rPrint As Rectangle = e.MarginBounds
        ac += 1


        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' hlavièka
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, rPrint.Left + ModulIcon.Width + 5, rPrint.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))

        ' nacteni obrazku
        Dim r As New Rectangle(rPrint.Left, rPrint.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, r)

        Dim p As New Pen(Color.Black, 3)
        e.Graphics.DrawLine(p, rPrint.Left, rPrint.Top + ModulIcon.Height + 5, rPrint.Width + rPrint.Left, rPrint.Top + ModulIcon.Height + 5)
        p.Dispose()
        ' Table content starts 30 below the icon, which leaves room under the thick heading rule
        ' drawn 5 below the icon.
        Y = rPrint.Top + ModulIcon.Height + 30

        ' sloupce
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Draws the headers left to right while advancing X1 by each column's width. When the
            ' following column's right edge would reach pageWidth + rPrint.Left, MaxColums is cut
            ' to the current column and the loop stops, so data rows print the same number of
            ' columns.
            For i As Integer = 1 To MaxColums
                e.Graphics.DrawString(ListView1.Columns(i).Text, headerFont, Brushes.Black, X1, Y)
                If i = 1 Then
                    X1 = X1 + W1 : If X1 + W2 >= pageWidth + rPrint.Left Then MaxColums = i : Exit For
                ElseIf i = 2 Then
                    X1 = X1 + W2 : If X1 + W3 >= pageWidth + rPrint.Left Then MaxColums = i : Exit For
                ElseIf i = 3 Then
                    X1 = X1 + W3 : If X1 + W4 >= pageWidth + rPrint.Left Then MaxColums = i : Exit For
                ElseIf i = 4 Then
                    X1 = X1 + W4 : If X1 + W5 >= pageWidth + rPrint.Left Then MaxColums = i : Exit For
                ElseIf i = 5 Then
                    X1 = X1 + W5 : If X1 + W6 >= pageWidth + rPrint.Left Then MaxColums = i : Exit For
                End If
            Next
            Y += 20

            ' Horizonatalni caru
            p = New Pen(Color.Black, 1)
            ' Header rule length is the sum of the printed column widths from X0, shortened by 3 ×
            ' Korekce.
            If MaxColums = 1 Then
                e.Graphics.DrawLine(p, rPrint.Left, Y, X0 + W1 - 3 * Korekce, Y)
            ElseIf MaxColums = 2 Then
                e.Graphics.DrawLine(p, rPrint.Left, Y, X0 + W1 + W2 - 3 * Korekce, Y)
            ElseIf MaxColums = 3 Then
                e.Graphics.DrawLine(p, rPrint.Left, Y, X0 + W1 + W2 + W3 - 3 * Korekce, Y)
            ElseIf MaxColums = 4 Then
                e.Graphics.DrawLine(p, rPrint.Left, Y, X0 + W1 + W2 + W3 + W4 - 3 * Korekce, Y)
            ElseIf MaxColums = 5 Then
                e.Graphics.DrawLine(p, rPrint.Left, Y, X0 + W1 + W2 + W3 + W4 + W5 - 3 * Korekce, Y)
            ElseIf MaxColums = 6 Then
                e.Graphics.DrawLine(p, rPrint.Left, Y, X0 + W1 + W2 + W3 + W4 + W5 + W6 - 3 * Korekce, Y)
            End If
            p.Dispose()

            Y += 10


            ' zacatek tabulky
            Dim vys As String
            Dim dif As Integer
            While itm < ListView1.Items.Count

                ' Item text is empty for every row, so this draw places nothing. The visible label
                ' comes from SubItems(1) at the same X0.
                vys = ListView1.Items(itm).Text
                e.Graphics.DrawString(vys, itemFont, Brushes.Black, X0, Y)

                ' Kresleni obsachu tabulky            

                For i As Integer = 1 To MaxColums

                    If i = 1 Then
                        vys = ListView1.Items(itm).SubItems(1).Text
                        e.Graphics.DrawString(vys, itemFont, Brushes.Black, X0, Y)
                    ElseIf i = 2 Then
                        vys = ListView1.Items(itm).SubItems(2).Text
                        ' Row 8 (temperature ranges) is shifted left by 15–20 because its values
                        ' are wider than the column offsets assume.
                        If Not itm = 8 Then
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X02, Y)
                        Else
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X02 - 20, Y)
                        End If
                    ElseIf i = 3 Then
                        vys = ListView1.Items(itm).SubItems(3).Text
                        If Not itm = 8 Then
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X03, Y)
                        Else
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X03 - 15, Y)
                        End If
                    ElseIf i = 4 Then
                        vys = ListView1.Items(itm).SubItems(4).Text
                        If Not itm = 8 Then
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X04, Y)
                        Else
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X04 - 20, Y)
                        End If
                    ElseIf i = 5 Then
                        vys = ListView1.Items(itm).SubItems(5).Text
                        If Not itm = 8 Then
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X05, Y)
                        Else
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X05 - 20, Y)
                        End If
                    ElseIf i = 6 Then
                        vys = ListView1.Items(itm).SubItems(6).Text
                        If Not itm = 8 Then
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X06, Y)
                        Else
                            e.Graphics.DrawString(vys, itemFont, Brushes.Black, X06 - 20, Y)
                        End If
                    End If
                Next

                ' caru mezi radkami   
                If MaxColums = 1 Then
                    e.Graphics.DrawLine(Pens.Silver, rPrint.Left, Y + 5 + itemFont.Height, X0 + W1 - 3 * Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 2 Then
                    e.Graphics.DrawLine(Pens.Silver, rPrint.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - 3 * Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 3 Then
                    e.Graphics.DrawLine(Pens.Silver, rPrint.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - 3 * Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 4 Then
                    e.Graphics.DrawLine(Pens.Silver, rPrint.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 - 3 * Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 5 Then
                    e.Graphics.DrawLine(Pens.Silver, rPrint.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 + W5 - 3 * Korekce, Y + 5 + itemFont.Height)
                ElseIf MaxColums = 6 Then
                    e.Graphics.DrawLine(Pens.Silver, rPrint.Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 + W4 + W5 + W6 - 3 * Korekce, Y + 5 + itemFont.Height)
                End If

                ' Row pitch is the font height plus 10.
                Y = Y + (itemFont.Height + 10)

                ' Page break once Y reaches 90% of the bottom margin line. Example: pageHeight
                ' 1000 and top 100 give a limit of 990.
                If Y >= (pageHeight + rPrint.Top) * 0.9 Then
                    e.HasMorePages = True
                    ' X1 was moved right by the header loop, so it is restored to the left margin
                    ' for the next page's headers.
                    X1 = PrintDocument1.DefaultPageSettings.Margins.Left ' Obnova vychozi X

                    Dim pn As New Pen(Color.Black, 1)
                    e.Graphics.DrawLine(pn, rPrint.Left, rPrint.Top + rPrint.Height - 28, rPrint.Width + rPrint.Left, rPrint.Top + rPrint.Height - 28)
                    pn.Dispose()

                    ' Stránky
                    Dim t As Drawing.SizeF
                    t = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, rPrint.Width)
                    e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, rPrint.Left, rPrint.Top + rPrint.Height - 22)
                    t = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, rPrint.Width)
                    e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, rPrint.Width + rPrint.Left - t.Width, rPrint.Top + rPrint.Height - 22)

                    ' The current row is already drawn on this page, so the cursor moves past it
                    ' before leaving with HasMorePages set.
                    itm += 1
                    Exit Sub

                End If
                itm += 1

            End While
            ' Paticka            
            Dim pnP As New Pen(Color.Black, 1)
            ' The same footer is drawn on the last page after all rows are printed.
            e.Graphics.DrawLine(pnP, rPrint.Left, rPrint.Top + rPrint.Height - 28, rPrint.Width + rPrint.Left, rPrint.Top + rPrint.Height - 28)
            pnP.Dispose()

            ' Stránky
            Dim tS As Drawing.SizeF
            tS = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, rPrint.Width)
            e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, rPrint.Left, rPrint.Top + rPrint.Height - 22)
            tS = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, rPrint.Width)
            e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, rPrint.Width + rPrint.Left - tS.Width, rPrint.Top + rPrint.Height - 22)

            itm += 1
        End If
        ' Reached only when no page break exited early, so the job ends after the page with the
        ' final row or after a page without the table.
        e.HasMorePages = False
    End Sub
#End Region

End Class
