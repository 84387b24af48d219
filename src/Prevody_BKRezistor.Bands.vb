' Lets the user build a resistor's colour bands by clicking colour buttons on one of two tabs,
' paints each chosen band onto that tab's picture, and prints a one-page summary. Each button
' handler stores a colour in a FillNN field and a digit, multiplier or tolerance in a shared
' variable, then calls the band method for that position. The band method paints a 7 by 32 strip
' onto the selected tab's bitmap through GetGRaphicsObject and then calls Vypocet, so every click
' triggers a recomputation. Whether the selected tab is named TabPage2 decides which picture, fill
' fields and input boxes are used, both when painting and when printing. The selected tab index is
' saved on every tab change and restored on load.
Partial Public Class Prevody_BKRezistor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Band colours for the tab named TabPage2, one per band position. Prvni, Druhy, Treti, Ctvrty
    ''' and Paty read them in that order, and the button handlers set them before calling those
    ''' methods.
    ''' </summary>
    Dim Fill01, Fill02, Fill03, Fill04, Fill05 As Color
    ''' <summary>
    ''' Band colours for the other tab. There are four of them because that branch paints only bands
    ''' 1, 2, 4 and 5. Treti has no tab branch and always paints with Fill03.
    ''' </summary>
    Dim Fill101, Fill102, Fill104, Fill105 As Color

    ''' <summary>
    ''' Printable area in page units, computed in BeginPrint. PrintPage positions everything from
    ''' e.MarginBounds instead.
    ''' </summary>
    Dim pageWidth, pageHeight As Integer
    ''' <summary>
    ''' Layout cursor for PrintPage. X1 is the left margin, where group headers go, and X2 is 30
    ''' units further right, where the picture and value lines are indented. Y advances down the
    ''' page as each block is drawn.
    ''' </summary>
    Dim X1, X2, Y As Integer
    ''' <summary>
    ''' Title font whose size comes from VeliskostFontNadpis. Its Height is used in PrintPage to
    ''' centre the title vertically against the module icon.
    ''' </summary>
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' Page counter. BeginPrint resets it to 0 and PrintPage increments it once per page.
    ''' </summary>
    Dim itm As Integer
    ''' <summary>
    ''' Incremented on every PrintPage call and never reset in this file, so it keeps counting
    ''' across print jobs.
    ''' </summary>
    Dim j As Integer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ModulIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox103 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox102 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox101 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Shows an on-screen preview of PrintDocument1, which raises BeginPrint and PrintPage just as
    ''' a real print does. A new dialog is created on each call and disposed in Finally, so it is
    ''' freed even when ShowDialog throws.
    ''' </summary>
    Sub TiskNahled()
        Dim PrintPreviewDialog1 As New PrintPreviewDialog
        Try
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Catch
            ' Any failure during preview is reported through StandardChyba instead of propagating
            ' to the caller.
            StandardChyba()
        Finally
            PrintPreviewDialog1.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints straight away with PrintDocument1's current printer settings and shows no dialog.
    ''' </summary>
    Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a printer and settings first. Printing happens only when the dialog
    ''' returns OK, and cancelling prints nothing.
    ''' </summary>
    Sub TiskMenu()
        Try
            ' The dialog has to be attached to PrintDocument1 so that the user's choice changes
            ' that document's printer settings.
            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form: sets the module icon, shows the label, value and unit parts of the input
    ''' boxes, calls NahrajList, then reopens the tab that was last used.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 20 of the shared icon list. PrintPage draws this same image in the page header.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(20)

        ' InputBox2 and InputBox102 get no Jednotka made visible here. PrintPage likewise prints
        ' those two without a unit.
        InputBox1.Popis.Visible = True
        InputBox1.Vysledek.Visible = True
        InputBox1.Jednotka.Visible = True
        InputBox2.Popis.Visible = True
        InputBox2.Vysledek.Visible = True
        InputBox3.Popis.Visible = True
        InputBox3.Vysledek.Visible = True
        InputBox3.Jednotka.Visible = True
        InputBox4.Popis.Visible = True
        InputBox4.Vysledek.Visible = True
        InputBox4.Jednotka.Visible = True
        InputBox101.Popis.Visible = True
        InputBox101.Vysledek.Visible = True
        InputBox101.Jednotka.Visible = True
        InputBox102.Popis.Visible = True
        InputBox102.Vysledek.Visible = True
        InputBox103.Popis.Visible = True
        InputBox103.Vysledek.Visible = True
        InputBox103.Jednotka.Visible = True
        InputBox104.Popis.Visible = True
        InputBox104.Vysledek.Visible = True
        InputBox104.Jednotka.Visible = True

        NahrajList()

        ' The stored value is the index saved by TabControl1_Selected. "0" selects the first tab,
        ' and any other value selects the second.
        If ReadSetting("Setting\Prevody_BKRezistor", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If
    End Sub

    ''' <summary>
    ''' Runs once at the start of each print job or preview, before any page is drawn. It fixes the
    ''' margins and computes the layout columns.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The document name is what the print queue and the preview show, for example the product
        ' name, " - ", and the form title.
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text
        With PrintDocument1.DefaultPageSettings
            ' The margins are written into DefaultPageSettings before the pages are queried. Each
            ' page's settings are cloned from DefaultPageSettings after BeginPrint, so
            ' e.MarginBounds in PrintPage reflects these values.
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom

            ' Width and height inside the margins, in hundredths of an inch. For example, a paper
            ' width of 827 with left and right margins of 50 each gives 727.
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            X1 = .Margins.Left
            X2 = X1 + 30

        End With

        ' PaperSize always reports portrait dimensions, so in landscape the height and width swap
        ' roles. With the same numbers as above, a paper height of 1169 and margins of 50 give a
        ' pageWidth of 1069.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If

        ' Resetting the counter here means each new print job or preview starts counting from
        ' zero.
        itm = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As _
    System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim MarginBounds As Rectangle = e.MarginBounds
        j += 1
        Dim R As Rectangle
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        ' The title starts 5 units right of the icon and is centred on it vertically. For example,
        ' with an icon height of 32 and a font height of 20, y is Top + 16 - 10 = Top + 6.
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, MarginBounds.Left + ModulIcon.Width + 5, (MarginBounds.Top + (ModulIcon.Height / 2)) - (tableFont.Height / 2))
        R = New Rectangle(MarginBounds.Left, MarginBounds.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, R)

        Dim myPen As System.Drawing.Pen
        myPen = New System.Drawing.Pen(Drawing.Color.Black, 3)
        ' A 3-unit rule across the full margin width, 5 units below the icon.
        e.Graphics.DrawLine(myPen, MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5, MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5)
        ' The body starts 30 units below the icon, leaving room under the rule.
        Y = MarginBounds.Top + ModulIcon.Height + 30

        ' Uses the same test as the band methods, so the printout shows whichever tab the user is
        ' looking at.
        If TabControl1.SelectedTab.Name = "TabPage2" Then
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10

            ' The picture is drawn at its on-screen size, so the bands painted onto its bitmap
            ' appear on the page exactly as shown.
            R = New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
            e.Graphics.DrawImage(PictureBox1.Image, R)
            ' Moves the cursor below the picture plus 15 units of spacing before the next group
            ' title.
            Y += PictureBox1.Height + 15

            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10

            ' Each line reads "label:   value unit", and the lines are spaced by one itemFont
            ' height.
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.Vysledek.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            ' This line has no unit part, matching Modul_Load, which shows no Jednotka for
            ' InputBox2.
            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        Else
            ' Mirrors the TabPage2 branch, using the second tab's group boxes, picture and input
            ' boxes.
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10

            R = New Rectangle(X2, Y, PictureBox101.Width, PictureBox101.Height)
            e.Graphics.DrawImage(PictureBox101.Image, R)
            Y += PictureBox101.Height + 15

            e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10

            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & InputBox101.Vysledek.Text & " " & InputBox101.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox103.Popis.Text & ":   " & InputBox103.Vysledek.Text & " " & InputBox103.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox104.Popis.Text & ":   " & InputBox104.Vysledek.Text & " " & InputBox104.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        End If

        ' The thick pen is disposed before a 1-unit pen is created for the footer rule, so neither
        ' pen outlives this call.
        myPen.Dispose()
        myPen = New System.Drawing.Pen(Drawing.Color.Black, 1)
        ' The footer rule sits 28 units above the bottom margin, and the footer text sits 22 units
        ' above it, just below the rule.
        e.Graphics.DrawLine(myPen, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28, MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28)
        myPen.Dispose()
        Dim sData As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, MarginBounds.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 22)
        sData = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, MarginBounds.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, MarginBounds.Width + MarginBounds.Left - sData.Width, MarginBounds.Top + MarginBounds.Height - 22)
        itm += 1

        ' The whole summary always fits on one page, so printing stops after this page.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Returns a Graphics that draws directly onto the bitmap behind the selected tab's picture
    ''' box. The caller owns it and must dispose it, as every band method does. The image is
    ''' assigned back to the same picture box, and drawing changes the bitmap itself.
    ''' </summary>
    Public Function GetGRaphicsObject() As Graphics

        If TabControl1.SelectedTab.Name = "TabPage2" Then
            ' Assigning Image to a Bitmap variable is a narrowing conversion, so it fails if the
            ' picture box holds an image that is not a Bitmap.
            Dim surface As Bitmap = PictureBox1.Image
            PictureBox1.Image = surface
            Dim g As Graphics = Graphics.FromImage(surface)
            Return g
        Else
            Dim surface As Bitmap = PictureBox101.Image
            PictureBox101.Image = surface
            Dim g As Graphics = Graphics.FromImage(surface)
            Return g
        End If

    End Function

    ''' <summary>
    ''' Paints band 1 at x 69 in the current Fill01 or Fill101 colour, depending on the tab, and
    ''' then recomputes. Every band strip is 7 wide and 32 tall, starting at y 9 of the bitmap.
    ''' </summary>
    Private Sub Prvni()
        If TabControl1.SelectedTab.Name = "TabPage2" Then
            Dim G As Graphics
            Dim myBrush As SolidBrush
            ' The brush and the Graphics are both disposed after the fill, so repeated clicks do
            ' not leak GDI objects.
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill01)
            G.FillRectangle(myBrush, 69, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            ' Invalidate asks the form to repaint so the updated bitmap becomes visible.
            Invalidate()
        Else
            Dim G As Graphics
            Dim myBrush As SolidBrush
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill101)
            G.FillRectangle(myBrush, 69, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            Invalidate()
        End If
        ' Vypocet runs after painting on both tabs, so each band change recalculates with the
        ' value the button handler has just stored.
        Vypocet()
    End Sub

    ''' <summary>
    ''' Paints band 2 at x 80 with Fill02 or Fill102, then recomputes.
    ''' </summary>
    Private Sub Druhy()
        If TabControl1.SelectedTab.Name = "TabPage2" Then
            Dim G As Graphics
            Dim myBrush As SolidBrush
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill02)
            G.FillRectangle(myBrush, 80, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            Invalidate()
        Else
            Dim G As Graphics
            Dim myBrush As SolidBrush
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill102)
            G.FillRectangle(myBrush, 80, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            Invalidate()
        End If
        Vypocet()
    End Sub

    ''' <summary>
    ''' Paints with Fill03 at x 92 on whichever tab's bitmap GetGRaphicsObject returns, because this
    ''' method does not check the tab.
    ''' </summary>
    Private Sub Treti()
        Dim G As Graphics
        Dim myBrush As SolidBrush
        G = GetGRaphicsObject()
        myBrush = New SolidBrush(Fill03)
        G.FillRectangle(myBrush, 92, 9, 7, 32)
        myBrush.Dispose()
        G.Dispose()
        Invalidate()
        Vypocet()
    End Sub

    ''' <summary>
    ''' Paints the multiplier band with Fill04 at x 104 on the TabPage2 tab, or with Fill104 at x 92
    ''' on the other tab, then recomputes.
    ''' </summary>
    Private Sub Ctvrty()
        If TabControl1.SelectedTab.Name = "TabPage2" Then
            Dim G As Graphics
            Dim myBrush As SolidBrush
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill04)
            G.FillRectangle(myBrush, 104, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            Invalidate()
        Else
            Dim G As Graphics
            Dim myBrush As SolidBrush
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill104)
            G.FillRectangle(myBrush, 92, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            Invalidate()
        End If
        Vypocet()
    End Sub

    ''' <summary>
    ''' Paints the tolerance band at x 124 with Fill05 or Fill105. The wider gap after the band at x
    ''' 104 sets the tolerance band apart from the value bands.
    ''' </summary>
    Private Sub Paty()
        If TabControl1.SelectedTab.Name = "TabPage2" Then
            Dim G As Graphics
            Dim myBrush As SolidBrush
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill05)
            G.FillRectangle(myBrush, 124, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            Invalidate()
        Else
            Dim G As Graphics
            Dim myBrush As SolidBrush
            G = GetGRaphicsObject()
            myBrush = New SolidBrush(Fill105)
            G.FillRectangle(myBrush, 124, 9, 7, 32)
            myBrush.Dispose()
            G.Dispose()
            Invalidate()
        End If
        Vypocet()
    End Sub

    ''' <summary>
    ''' Buttons 1 to 10 pick the first digit, from black = 0 to white = 9. Each stores the colour
    ''' and the digit, then calls Prvni, which paints and recomputes. The value must be set before
    ''' the call because Vypocet reads it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Fill01 = Cerna
        p1 = 0
        Prvni()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Fill01 = Hneda
        p1 = 1
        Prvni()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Fill01 = Cervena
        p1 = 2
        Prvni()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Fill01 = Oranzova
        p1 = 3
        Prvni()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Fill01 = Zluta
        p1 = 4
        Prvni()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Fill01 = Zelena
        p1 = 5
        Prvni()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Fill01 = Modra
        p1 = 6
        Prvni()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Fill01 = Fialova
        p1 = 7
        Prvni()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Fill01 = Seda
        p1 = 8
        Prvni()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Fill01 = Bila
        p1 = 9
        Prvni()
    End Sub
    ''' <summary>
    ''' Buttons 11 to 20 pick the second digit in the same order and pass it to Druhy.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Fill02 = Cerna
        p2 = 0
        Druhy()
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Fill02 = Hneda
        p2 = 1
        Druhy()
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Fill02 = Cervena
        p2 = 2
        Druhy()
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Fill02 = Oranzova
        p2 = 3
        Druhy()
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Fill02 = Zluta
        p2 = 4
        Druhy()
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Fill02 = Zelena
        p2 = 5
        Druhy()
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Fill02 = Modra
        p2 = 6
        Druhy()
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Fill02 = Fialova
        p2 = 7
        Druhy()
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Fill02 = Seda
        p2 = 8
        Druhy()
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Fill02 = Bila
        p2 = 9
        Druhy()
    End Sub
    ''' <summary>
    ''' Buttons 21 to 30 pick the third digit, from 0 to 9, for Treti.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Fill03 = Cerna
        p3 = 0
        Treti()
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Fill03 = Hneda
        p3 = 1
        Treti()
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Fill03 = Cervena
        p3 = 2
        Treti()
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Fill03 = Oranzova
        p3 = 3
        Treti()
    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Fill03 = Zluta
        p3 = 4
        Treti()
    End Sub
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Fill03 = Zelena
        p3 = 5
        Treti()
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Fill03 = Modra
        p3 = 6
        Treti()
    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Fill03 = Fialova
        p3 = 7
        Treti()
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Fill03 = Seda
        p3 = 8
        Treti()
    End Sub
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Fill03 = Bila
        p3 = 9
        Treti()
    End Sub
    ''' <summary>
    ''' Buttons 31 to 40 pick the multiplier as a factor, not an exponent: black = 1, brown = 10,
    ''' and so on up to violet = 10000000. For example, digits 4, 7, 0 with red = 100 give 470 × 100
    ''' = 47000.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Fill04 = Cerna
        p4 = 1
        Ctvrty()
    End Sub
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Fill04 = Hneda
        p4 = 10
        Ctvrty()
    End Sub
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        Fill04 = Cervena
        p4 = 100
        Ctvrty()
    End Sub
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Fill04 = Oranzova
        p4 = 1000
        Ctvrty()
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Fill04 = Zluta
        p4 = 10000
        Ctvrty()
    End Sub
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        Fill04 = Zelena
        p4 = 100000
        Ctvrty()
    End Sub
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        Fill04 = Modra
        p4 = 1000000
        Ctvrty()
    End Sub
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        Fill04 = Fialova
        p4 = 10000000
        Ctvrty()
    End Sub
    ''' <summary>
    ''' Gold and silver give fractional multipliers of 0.1 and 0.01. For example, digits 1, 0, 0
    ''' with gold give 100 × 0.1 = 10.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        Fill04 = Zlata
        p4 = 0.1
        Ctvrty()
    End Sub
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        Fill04 = Stribrna
        p4 = 0.01
        Ctvrty()
    End Sub
    ''' <summary>
    ''' Buttons 41 to 47 set the tolerance: p5 holds the percentage as a number for calculation, and
    ''' pp5 holds the letter-coded text with a decimal comma for display.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        Fill05 = Hneda
        p5 = 1
        pp5 = "F ±1%"
        Paty()
    End Sub
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        Fill05 = Cervena
        p5 = 2
        pp5 = "G ±2%"
        Paty()
    End Sub
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Fill05 = Zelena
        p5 = 0.5
        pp5 = "D ±0,5%"
        Paty()
    End Sub
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        Fill05 = Modra
        p5 = 0.25
        pp5 = "C ±0,25%"
        Paty()
    End Sub
    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        Fill05 = Fialova
        p5 = 0.1
        pp5 = "B ±0,1%"
        Paty()
    End Sub
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        Fill05 = Zlata
        p5 = 5
        pp5 = "J ±5%"
        Paty()
    End Sub
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        Fill05 = Stribrna
        p5 = 10
        pp5 = "K ±10%"
        Paty()
    End Sub

    ''' <summary>
    ''' Buttons 101 to 110 pick the first digit on the second tab, storing it in p101 and Fill101.
    ''' Prvni then paints it only when that tab is selected.
    ''' </summary>
    Private Sub Button101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button101.Click
        Fill101 = Cerna
        p101 = 0
        Prvni()
    End Sub

    Private Sub Button102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button102.Click
        Fill101 = Hneda
        p101 = 1
        Prvni()
    End Sub
    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        Fill101 = Cervena
        p101 = 2
        Prvni()
    End Sub
    Private Sub Button104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button104.Click
        Fill101 = Oranzova
        p101 = 3
        Prvni()
    End Sub
    Private Sub Button105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button105.Click
        Fill101 = Zluta
        p101 = 4
        Prvni()
    End Sub
    Private Sub Button106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button106.Click
        Fill101 = Zelena
        p101 = 5
        Prvni()
    End Sub
    Private Sub Button107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button107.Click
        Fill101 = Modra
        p101 = 6
        Prvni()
    End Sub
    Private Sub Button108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button108.Click
        Fill101 = Fialova
        p101 = 7
        Prvni()
    End Sub
    Private Sub Button109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button109.Click
        Fill101 = Seda
        p101 = 8
        Prvni()
    End Sub
    Private Sub Button110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button110.Click
        Fill101 = Bila
        p101 = 9
        Prvni()
    End Sub
    ''' <summary>
    ''' Buttons 111 to 120 set the second digit on the second tab through p102 and Fill102.
    ''' </summary>
    Private Sub Button111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button111.Click
        Fill102 = Cerna
        p102 = 0
        Druhy()
    End Sub
    Private Sub Button112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button112.Click
        Fill102 = Hneda
        p102 = 1
        Druhy()
    End Sub
    Private Sub Button113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button113.Click
        Fill102 = Cervena
        p102 = 2
        Druhy()
    End Sub
    Private Sub Button114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button114.Click
        Fill102 = Oranzova
        p102 = 3
        Druhy()
    End Sub
    Private Sub Button115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button115.Click
        Fill102 = Zluta
        p102 = 4
        Druhy()
    End Sub
    Private Sub Button116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button116.Click
        Fill102 = Zelena
        p102 = 5
        Druhy()
    End Sub
    Private Sub Button117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button117.Click
        Fill102 = Modra
        p102 = 6
        Druhy()
    End Sub
    Private Sub Button118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button118.Click
        Fill102 = Fialova
        p102 = 7
        Druhy()
    End Sub
    Private Sub Button119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button119.Click
        Fill102 = Seda
        p102 = 8
        Druhy()
    End Sub
    Private Sub Button120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button120.Click
        Fill102 = Bila
        p102 = 9
        Druhy()
    End Sub
    ''' <summary>
    ''' Buttons 131 to 140 set the second tab's multiplier with the same factors as buttons 31 to
    ''' 40, from 1 up to 10000000, or 0.1 and 0.01.
    ''' </summary>
    Private Sub Button131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button131.Click
        Fill104 = Cerna
        p104 = 1
        Ctvrty()
    End Sub
    Private Sub Button132_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button132.Click
        Fill104 = Hneda
        p104 = 10
        Ctvrty()
    End Sub
    Private Sub Button133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button133.Click
        Fill104 = Cervena
        p104 = 100
        Ctvrty()
    End Sub
    Private Sub Button134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button134.Click
        Fill104 = Oranzova
        p104 = 1000
        Ctvrty()
    End Sub
    Private Sub Button135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button135.Click
        Fill104 = Zluta
        p104 = 10000
        Ctvrty()
    End Sub
    Private Sub Button136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button136.Click
        Fill104 = Zelena
        p104 = 100000
        Ctvrty()
    End Sub
    Private Sub Button137_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button137.Click
        Fill104 = Modra
        p104 = 1000000
        Ctvrty()
    End Sub
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        Fill104 = Fialova
        p104 = 10000000
        Ctvrty()
    End Sub
    Private Sub Button139_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button139.Click
        Fill104 = Zlata
        p104 = 0.1
        Ctvrty()
    End Sub
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        Fill104 = Stribrna
        p104 = 0.01
        Ctvrty()
    End Sub
    ''' <summary>
    ''' Buttons 141 to 147 set the second tab's tolerance, with the same values and texts as buttons
    ''' 41 to 47.
    ''' </summary>
    Private Sub Button141_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button141.Click
        Fill105 = Hneda
        p105 = 1
        pp105 = "F ±1%"
        Paty()
    End Sub
    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        Fill105 = Cervena
        p105 = 2
        pp105 = "G ±2%"
        Paty()
    End Sub
    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        Fill105 = Zelena
        p105 = 0.5
        pp105 = "D ±0,5%"
        Paty()
    End Sub
    Private Sub Button144_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button144.Click
        Fill105 = Modra
        p105 = 0.25
        pp105 = "C ±0,25%"
        Paty()
    End Sub
    Private Sub Button145_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button145.Click
        Fill105 = Fialova
        p105 = 0.1
        pp105 = "B ±0,1%"
        Paty()
    End Sub
    Private Sub Button146_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button146.Click
        Fill105 = Zlata
        p105 = 5
        pp105 = "J ±5%"
        Paty()
    End Sub
    Private Sub Button147_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button147.Click
        Fill105 = Stribrna
        p105 = 10
        pp105 = "K ±10%"
        Paty()
    End Sub
    ''' <summary>
    ''' Sets the second tab to the ±20% tolerance. This case has no colour of its own, so the
    ''' picture is reset to its base image and no tolerance strip is painted.
    ''' </summary>
    Private Sub Button148_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button148.Click
        ' Replacing the image discards any tolerance strip painted earlier, so the picture returns
        ' to the base image from ImageList1.
        PictureBox101.Image = ImageList1.Images(0)
        ' Set before the repaint calls, because each of them runs Vypocet, which then sees 20 and
        ' "M ±20%".
        p105 = 20
        pp105 = "M ±20%"
        ' Bands 1, 2 and 4 are repainted from the stored Fill101, Fill102 and Fill104 colours onto
        ' the fresh image. Vypocet runs three times, once per call. The painting reaches
        ' PictureBox101 only while the second tab is selected.
        Prvni()
        Druhy()
        Ctvrty()
    End Sub
    ''' <summary>
    ''' Stores the index of each newly selected tab, and Modul_Load reads it on the next start: "0"
    ''' reopens the first tab and anything else the second.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Prevody_BKRezistor", "TabPage", e.TabPageIndex.ToString)
    End Sub
End Class
