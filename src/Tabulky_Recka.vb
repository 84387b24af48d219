Imports System.Drawing.Printing
Imports System.Drawing.Text

Public Class Tabulky_Recka

    ''' <summary>
    ''' Shows the shared PrintDocument1 in a maximised preview window. Any exception goes to
    ''' StandardChyba, and the dialog is disposed whether or not showing it succeeded.
    ''' </summary>
    Public Sub TiskNahled()
        Dim prev As New PrintPreviewDialog()
        Try
            prev.UseAntiAlias = True

            ' The preview drives the same BeginPrint and PrintPage handlers as a real print, so
            ' the layout state is rebuilt for the preview run.
            prev.Document = PrintDocument1
            prev.WindowState = FormWindowState.Maximized
            prev.ShowDialog()
        Catch
            Call StandardChyba()
        Finally
            prev.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight to the document's current printer and page settings, without asking the
    ''' user.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the printer and settings first, and prints only when the dialog returns
    ''' OK; Cancel leaves everything untouched.
    ''' </summary>
    Public Sub TiskMenu()
        Dim result As DialogResult
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            result = PrintDialog1.ShowDialog()
            If (result = Windows.Forms.DialogResult.OK) Then
                ' Keeps the orientation the user chose in the dialog.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            Call StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Printable width and height, set in BeginPrint from paper size minus margins and read by
    ''' PrintPage for the right-edge and page-break checks.
    ''' </summary>
    Dim pageWidth, pageHeight As Integer
    Dim tLandscape As Boolean = True
    ''' <summary>
    ''' Number of data columns to print, reset to 3 in BeginPrint and lowered by PrintPage when a
    ''' column would cross the right margin; the lowered value carries over to later pages.
    ''' </summary>
    Dim MaxColums As Integer

    ''' <summary>
    ''' X0 and X01 to X03 are the left edges of the printed columns and W1 to W3 their widths, all
    ''' fixed in BeginPrint; X1 is a running cursor that the header loop moves to the right.
    ''' </summary>
    Dim X, X0, X01, X02, X03, X04, X1, X11, X2 As Integer
    Dim W0, W1, W2, W3, W4 As Integer
    Dim Y As Integer
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold)
    Dim itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' Padding added to every printed column width; the rule lines subtract it again so they end
    ''' before the last column's padding.
    ''' </summary>
    Dim Korekce As Byte = 10
    ''' <summary>
    ''' Index of the next ListView row to print. It lives across PrintPage calls so each page
    ''' continues where the previous one stopped, and BeginPrint resets it to 0.
    ''' </summary>
    Dim itm As Integer


    ''' <summary>
    ''' Fills the table with the 24 Greek letters: capital, small letter and the translated name,
    ''' plus empty first and last columns. Each Translate call gets a key built from Language and a
    ''' folder path, with the Czech text as its second argument.
    ''' </summary>
    Private Sub NahrajList()
        Dim SoubModulu As String = Language & "/Tab_Recka/"
        Dim sGlobalFile As String = Language & "/Global/"



        TabPage1.Text = Translate(sGlobalFile & "Node056", "Řecká abeceda")
        With ListView1
            .Columns(0).Text = ""
            .Columns(1).Text = Translate(SoubModulu & "Column01", "Velké písmeno")
            .Columns(2).Text = Translate(SoubModulu & "Column02", "Malé písmeno")
            .Columns(3).Text = Translate(SoubModulu & "Column03", "Název")
            .Columns(4).Text = ""

            ' Each row is added with empty item text, so SubItems(1) to (3) hold the capital, the
            ' small letter and the name; PrintPage reads them by those indexes.
            .Items.Add("")
            .Items(0).SubItems.Add("A")
            .Items(0).SubItems.Add("α")
            .Items(0).SubItems.Add(Translate(SoubModulu & "Row0003", "Alfa"))

            .Items.Add("")
            .Items(1).SubItems.Add("B")
            .Items(1).SubItems.Add("β")
            .Items(1).SubItems.Add(Translate(SoubModulu & "Row0103", "Beta"))

            .Items.Add("")
            .Items(2).SubItems.Add("Γ")
            .Items(2).SubItems.Add("γ")
            .Items(2).SubItems.Add(Translate(SoubModulu & "Row0203", "Gamma"))

            .Items.Add("")
            .Items(3).SubItems.Add("Δ")
            .Items(3).SubItems.Add("δ")
            .Items(3).SubItems.Add(Translate(SoubModulu & "Row0303", "Delta"))

            .Items.Add("")
            .Items(4).SubItems.Add("E")
            .Items(4).SubItems.Add("ε")
            .Items(4).SubItems.Add(Translate(SoubModulu & "Row0403", "Epsílon"))

            .Items.Add("")
            .Items(5).SubItems.Add("Z")
            .Items(5).SubItems.Add("ζ")
            .Items(5).SubItems.Add(Translate(SoubModulu & "Row0503", "Zéta"))

            .Items.Add("")
            .Items(6).SubItems.Add("H")
            .Items(6).SubItems.Add("η")
            .Items(6).SubItems.Add(Translate(SoubModulu & "Row0603", "Éta"))

            .Items.Add("")
            .Items(7).SubItems.Add("Θ")
            .Items(7).SubItems.Add("θ")
            .Items(7).SubItems.Add(Translate(SoubModulu & "Row0703", "Théta"))

            .Items.Add("")
            .Items(8).SubItems.Add("I")
            .Items(8).SubItems.Add("ι")
            .Items(8).SubItems.Add(Translate(SoubModulu & "Row0803", "Ióta"))

            .Items.Add("")
            .Items(9).SubItems.Add("K")
            .Items(9).SubItems.Add("κ")
            .Items(9).SubItems.Add(Translate(SoubModulu & "Row0903", "Kappa"))

            .Items.Add("")
            .Items(10).SubItems.Add("Λ")
            .Items(10).SubItems.Add("λ")
            .Items(10).SubItems.Add(Translate(SoubModulu & "Row1003", "Lambda"))

            .Items.Add("")
            .Items(11).SubItems.Add("M")
            .Items(11).SubItems.Add("μ")
            .Items(11).SubItems.Add(Translate(SoubModulu & "Row1103", "Mý"))

            .Items.Add("")
            .Items(12).SubItems.Add("N")
            .Items(12).SubItems.Add("ν")
            .Items(12).SubItems.Add(Translate(SoubModulu & "Row1203", "Ný"))

            .Items.Add("")
            .Items(13).SubItems.Add("Ξ")
            .Items(13).SubItems.Add("ξ")
            .Items(13).SubItems.Add(Translate(SoubModulu & "Row1303", "Xí"))

            .Items.Add("")
            .Items(14).SubItems.Add("O")
            .Items(14).SubItems.Add("ο")
            .Items(14).SubItems.Add(Translate(SoubModulu & "Row1403", "Omíkron"))

            .Items.Add("")
            .Items(15).SubItems.Add("Π")
            .Items(15).SubItems.Add("π")
            .Items(15).SubItems.Add(Translate(SoubModulu & "Row1503", "Pí"))

            .Items.Add("")
            .Items(16).SubItems.Add("P")
            .Items(16).SubItems.Add("ρ")
            .Items(16).SubItems.Add(Translate(SoubModulu & "Row1603", "Ró"))

            .Items.Add("")
            .Items(17).SubItems.Add("Σ")
            .Items(17).SubItems.Add("σ")
            .Items(17).SubItems.Add(Translate(SoubModulu & "Row1703", "Sígma"))

            .Items.Add("")
            .Items(18).SubItems.Add("Τ")
            .Items(18).SubItems.Add("τ")
            .Items(18).SubItems.Add(Translate(SoubModulu & "Row1803", "Tau"))

            .Items.Add("")
            .Items(19).SubItems.Add("Y")
            .Items(19).SubItems.Add("υ")
            .Items(19).SubItems.Add(Translate(SoubModulu & "Row1903", "Ýpsílon"))

            .Items.Add("")
            .Items(20).SubItems.Add("Φ")
            .Items(20).SubItems.Add("φ")
            .Items(20).SubItems.Add(Translate(SoubModulu & "Row2003", "Fí"))

            .Items.Add("")
            .Items(21).SubItems.Add("X")
            .Items(21).SubItems.Add("χ")
            .Items(21).SubItems.Add(Translate(SoubModulu & "Row2103", "Chí"))

            .Items.Add("")
            .Items(22).SubItems.Add("Ψ")
            .Items(22).SubItems.Add("ψ")
            .Items(22).SubItems.Add(Translate(SoubModulu & "Row2203", "Psí"))

            .Items.Add("")
            .Items(23).SubItems.Add("Ω")
            .Items(23).SubItems.Add("ω")
            .Items(23).SubItems.Add(Translate(SoubModulu & "Row2303", "Ómega"))

            ' Columns 0 and 4 get width 0 so they stay hidden. The -2 width lets the ListView
            ' auto-size the three visible columns, and BeginPrint scales those resulting widths
            ' for paper.
            .Columns(0).Width = 0
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = -2
            .Columns(4).Width = 0

        End With
    End Sub

    ''' <summary>
    ''' Sets the module icon from image 13 of the main window's list before the table is built;
    ''' PrintPage draws this icon and reads its size.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(13)
        Call NahrajList()
    End Sub

    ''' <summary>
    ''' Runs once per print or preview job, before the first page. It fixes margins, printable area
    ''' and column positions, which PrintPage then only reads.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        With PrintDocument1
            .DocumentName = AppProductName & " - " & Label1.Text
            With .DefaultPageSettings
                ' The margins come from the shared values tLeft, tTop, tRight and tbottom, so
                ' every job uses them regardless of what the dialog showed.
                .Margins.Left = tLeft
                .Margins.Top = tTop
                .Margins.Right = tRight
                .Margins.Bottom = tbottom

                pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

                MaxColums = 3


                X1 = .Margins.Left
                ' Widths become print widths by scaling by 1.4 and adding Korekce. For example, a
                ' 100-wide column gives 100 * 1.4 + 10 = 150, converted to Integer.
                W1 = ListView1.Columns(1).Width * 1.4 + Korekce
                W2 = ListView1.Columns(2).Width * 1.4 + Korekce
                W3 = ListView1.Columns(3).Width * 1.4 + Korekce


                ' Column edges accumulate left to right. With a left margin of 50 and W1 = 150, W2
                ' = 120, the columns start at 50, 200 and 320.
                X0 = .Margins.Left
                X01 = X1
                X02 = X1 + W1
                X03 = X1 + W1 + W2
            End With

            ' PaperSize keeps portrait dimensions, so in landscape the width and height are
            ' swapped before the printable area is computed; the column positions come out the
            ' same as above.
            If PrintDocument1.DefaultPageSettings.Landscape = True Then
                With PrintDocument1.DefaultPageSettings
                    pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                    pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                    X1 = .Margins.Left
                    W1 = ListView1.Columns(1).Width * 1.4 + Korekce
                    W2 = ListView1.Columns(2).Width * 1.4 + Korekce
                    W3 = ListView1.Columns(3).Width * 1.4 + Korekce

                    X0 = .Margins.Left
                    X01 = X1
                    X02 = X1 + W1
                    X03 = X1 + W1 + W2
                End With
            End If

            ' Starting from row 0 here is what lets a second print or preview of the same document
            ' print the whole table again.
            itm = 0

        End With

    End Sub

    ''' <summary>
    ''' Draws one page: a title next to the icon, a thick rule, column headers, then rows until the
    ''' list ends or the page fills, then a footer. Returning with HasMorePages True makes the
    ''' printing system call this again for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        With e.MarginBounds

            Static pageNo As Integer
            Dim i As Integer
            Dim pen As Pen
            Dim rect As Rectangle
            Dim text As String
            Dim size As SizeF

            pageNo += 1

            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

            ' Print Heading stuff
            e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, .Left + ModulIcon.Width + 5, .Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))

            ' The icon sits at the top-left of the margin box, and the title above is placed to
            ' its right and vertically centred on it.
            rect = New Rectangle(.Left, .Top, ModulIcon.Width, ModulIcon.Height)
            e.Graphics.DrawImage(ModulIcon.Image, rect)

            pen = New Pen(Color.Black, 3)
            e.Graphics.DrawLine(pen, .Left, .Top + ModulIcon.Height + 5, .Width + .Left, .Top + ModulIcon.Height + 5)
            pen.Dispose()

            ' Rows start 30 units below the icon, leaving room for the thick rule drawn 5 units
            ' under it.
            Y = .Top + ModulIcon.Height + 30

            ' Print Column headers
            Select Case TabControl1.SelectedTab.Name

                ' Only the first tab has a print layout; for any other tab the page gets the
                ' heading and nothing else, and printing ends.
                Case "TabPage1"
                    ' Headers are drawn at cursor X1, which then moves by the current column's
                    ' width. The loop stops early when the next column would reach the right edge
                    ' at pageWidth + .Left. With .Left = 50, pageWidth = 700 and X1 = 200 after
                    ' the first column, a 120-wide second column still fits (320 < 750).
                    For i = 1 To MaxColums

                        e.Graphics.DrawString(ListView1.Columns(i).Text, headerFont, Brushes.Black, X1, Y)

                        If i = 1 Then
                            X1 = X1 + W1
                            If X1 + W2 >= pageWidth + .Left Then
                                MaxColums = i
                                Exit For
                            End If
                        ElseIf i = 2 Then
                            X1 = X1 + W2
                            If X1 + W3 >= pageWidth + .Left Then
                                MaxColums = i
                                Exit For
                            End If
                        ElseIf i = 3 Then
                            X1 = X1 + W3
                            ' With W4 at its default of 0, this check ends the loop only when the
                            ' cursor itself has reached the right edge.
                            If X1 + W4 >= pageWidth + .Left Then
                                MaxColums = i
                                Exit For
                            End If
                        End If
                    Next

                    ' The header underline runs from the left margin to the end of the last
                    ' printed column, minus the padding.
                    Y += 20
                    pen = New Pen(Color.Black, 1)
                    If MaxColums = 1 Then
                        e.Graphics.DrawLine(pen, .Left, Y, X0 + W1 - Korekce, Y)
                    ElseIf MaxColums = 2 Then
                        e.Graphics.DrawLine(pen, .Left, Y, X0 + W1 + W2 - Korekce, Y)
                    ElseIf MaxColums = 3 Then
                        e.Graphics.DrawLine(pen, .Left, Y, X0 + W1 + W2 + W3 - Korekce, Y)
                    End If

                    pen.Dispose()
                    Y += 10
                    ' Print Items
                    While itm < ListView1.Items.Count

                        ' Column 0 is empty for every row and drawn at X0.
                        text = ListView1.Items(itm).Text
                        e.Graphics.DrawString(text, itemFont, Brushes.Black, X0, Y)
                        For i = 1 To MaxColums
                            If i = 1 Then
                                text = ListView1.Items(itm).SubItems(1).Text
                                ' The letters are shifted right by half of the on-screen column
                                ' width, not the print width. For example, a screen width of 80
                                ' puts the letter 40 units past X01.
                                e.Graphics.DrawString(text, itemFont, Brushes.Black, X01 + (ListView1.Columns(1).Width / 2), Y)
                            ElseIf i = 2 Then
                                text = ListView1.Items(itm).SubItems(2).Text
                                e.Graphics.DrawString(text, itemFont, Brushes.Black, X02 + (ListView1.Columns(2).Width / 2), Y)
                            ElseIf i = 3 Then
                                text = ListView1.Items(itm).SubItems(3).Text
                                e.Graphics.DrawString(text, itemFont, Brushes.Black, X03, Y)
                            End If
                        Next
                        ' A silver separator, as long as the header underline, is drawn 5 units
                        ' below each row's text.
                        If MaxColums = 1 Then
                            e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 - Korekce, Y + 5 + itemFont.Height)
                        ElseIf MaxColums = 2 Then
                            e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 - Korekce, Y + 5 + itemFont.Height)
                        ElseIf MaxColums = 3 Then
                            e.Graphics.DrawLine(Pens.Silver, .Left, Y + 5 + itemFont.Height, X0 + W1 + W2 + W3 - Korekce, Y + 5 + itemFont.Height)
                        End If

                        ' Each row uses the font height plus 10. A page is full once Y reaches 90%
                        ' of pageHeight + .Top; for example, with pageHeight 1000 and .Top 50, it
                        ' breaks at Y >= 945.
                        Y += itemFont.Height + 10
                        ' Check we are not goint to exceed page length
                        If Y >= 0.9 * (pageHeight + .Top) Then
                            ' On a full page the footer is drawn here as well, because the early
                            ' Exit Sub skips the footer code after the loop.
                            e.HasMorePages = True


                            ' Draw footer (a line and some text)
                            X1 = PrintDocument1.DefaultPageSettings.Margins.Left
                            pen = New Pen(Color.Black, 1)
                            e.Graphics.DrawLine(pen, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)
                            pen.Dispose()
                            size = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, .Width)
                            e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, .Left, .Top + .Height - 22)
                            size = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
                            e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, .Width + .Left - size.Width, .Top + .Height - 22)

                            ' The row just drawn is done, so the index moves past it first; the
                            ' next page then starts with the following row.
                            itm += 1


                            ' Leaving here keeps HasMorePages True, since the final assignment to
                            ' False at the end of the handler is never reached.
                            Exit Sub
                        End If

                        itm += 1


                    End While
                    ' Draw footer (a line and some text)
                    pen = New Pen(Color.Black, 1)
                    e.Graphics.DrawLine(pen, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)
                    pen.Dispose()
                    size = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, .Width)
                    e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, .Left, .Top + .Height - 22)
                    size = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
                    e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, .Width + .Left - size.Width, .Top + .Height - 22)

                    itm += 1


            End Select

        End With
        ' Reached only after all rows are printed or for a tab without a layout, so it ends the
        ' job.
        e.HasMorePages = False

    End Sub

End Class
