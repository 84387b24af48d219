' Decodes the colour marks of a tantalum capacitor into its nominal capacitance, tolerance limits
' and maximum voltage. Each colour button stores a colour, a numeric parameter and sometimes a
' text in form fields, paints its mark onto the bitmap in PictureBox1, and then calls Vypocet.
' Vypocet recomputes every result row from those fields, so the marks can be chosen in any order.
' On load, NahrajList translates the captions and arranges the buttons around the picture. The
' print handlers render the picture and result rows onto one page.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Public Class Prevody_BKTantal
    ''' <summary>
    ''' Colours of the four painted marks. Each is set by its button group just before the matching
    ''' paint routine reads it.
    ''' </summary>
    Dim FillTolerance, FillHodnota, FillNasobek, FillNapeti As Drawing.Color
    ''' <summary>
    ''' p1 and p11 are the lower and upper tolerance percentages, p2 is the value taken from the
    ''' value colour, and p3 is the multiplier; Vypocet multiplies p2 by p3. All four stay 0 until a
    ''' button in their group is clicked.
    ''' </summary>
    Dim p1, p11, p2, p3 As Integer
    ''' <summary>
    ''' Texts shown unchanged in the tolerance row (pp1) and the voltage row (p4).
    ''' </summary>
    Dim pp1, p4 As String

    ''' <summary>
    ''' Shows a maximised, anti-aliased preview of PrintDocument1. The dialog is disposed in
    ''' Finally, so it is released even when showing it fails.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PrintPreview As New PrintPreviewDialog
        Try
            PrintPreview.UseAntiAlias = True
            PrintPreview.Document = PrintDocument1
            PrintPreview.WindowState = FormWindowState.Maximized
            PrintPreview.ShowDialog()
        Catch : StandardChyba()
        Finally
            PrintPreview.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints straight to the current printer settings without asking the user.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch : StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Prints only when the user confirms the print dialog; cancelling leaves the document
    ''' unprinted.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog
            If result = Windows.Forms.DialogResult.OK Then
                ' Records the orientation chosen in the dialog before printing starts.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch : StandardChyba()
        End Try
    End Sub

#Region "Vypocet"
    ''' <summary>
    ''' Rebuilds all five result rows from p1, p11, p2, p3, pp1 and p4. It runs after every button
    ''' click, so results always reflect the latest marks; groups not yet chosen contribute 0 or an
    ''' unset text.
    ''' </summary>
    Public Sub Vypocet()
        Dim Vysledek1, Dolni, Horni As Double
        Dim Jednotka As String
        ' The product is in picofarads, matching the "p" unit passed below. For example, yellow
        ' value 220 with black multiplier 10000 gives 2,200,000.
        Vysledek1 = CStr(p2 * p3)
        Jednotka = "p"
        ' PrevJednotek receives the value, its unit and the range 0 to 3. Jednotka is then read
        ' back to choose the unit label.
        PrevJednotek(Vysledek1, Jednotka, 0, 3)
        ' Jednotka is matched against 0, 1 and 2 for pF, nF and μF; any other value gives mF. The
        ' nominal, minimum and maximum rows always share one unit label.
        Select Case Jednotka
            Case 0
                InputBox5.Jednotka.Text = "pF"
                InputBox7.Jednotka.Text = "pF"
                InputBox8.Jednotka.Text = "pF"
            Case 1
                InputBox5.Jednotka.Text = "nF"
                InputBox7.Jednotka.Text = "nF"
                InputBox8.Jednotka.Text = "nF"
            Case 2
                InputBox5.Jednotka.Text = "μF"
                InputBox7.Jednotka.Text = "μF"
                InputBox8.Jednotka.Text = "μF"
            Case Else
                InputBox5.Jednotka.Text = "mF"
                InputBox7.Jednotka.Text = "mF"
                InputBox8.Jednotka.Text = "mF"
        End Select
        InputBox5.Vysledek.Text = Format(Vysledek1, Desetiny)
        ' The limits are derived from Vysledek1 after PrevJednotek, so they use the same unit as
        ' the nominal row. With a value of 100, p1 = 20 and p11 = 50, Dolni is 100 − 20 = 80 and
        ' Horni is 100 + 50 = 150.
        Dolni = Vysledek1 - (Vysledek1 / 100 * p1)
        Horni = Vysledek1 + (Vysledek1 / 100 * p11)
        InputBox6.Vysledek.Text = pp1
        InputBox7.Vysledek.Text = Format(Dolni, Desetiny)
        InputBox8.Vysledek.Text = Format(Horni, Desetiny)
        InputBox9.Vysledek.Text = p4
    End Sub
#End Region

    ''' <summary>
    ''' Sets translated captions, resets the result rows to blank with default units, and positions
    ''' the colour buttons in rows of three below each input label. The group boxes, picture and
    ''' panel are then sized from the last controls placed, so this order of steps must be kept.
    ''' </summary>
    Private Sub NahrajList()
        Dim Prevody As String = Language & "/Prev_BKTantal/"
        Dim [Global] As String = Language & "/Global/"

        ' Each Translate call takes a language-specific key and the Czech text used as its
        ' fallback.
        InputBox1.Popis.Text = Translate(Prevody & "Item01", "Barevné označení tolerance")
        InputBox2.Popis.Text = Translate(Prevody & "Item02", "Barevné označení hodnoty")
        InputBox3.Popis.Text = Translate(Prevody & "Item03", "Barevné označení násobku")
        InputBox4.Popis.Text = Translate(Prevody & "Item04", "Barevné označení napětí")

        InputBox5.Popis.Text = Translate([Global] & "Nominal", "Nominální") & " " & Translate([Global] & "Value", "hodnota")
        InputBox5.Vysledek.Text = String.Empty : InputBox5.Jednotka.Text = "pF"
        InputBox6.Popis.Text = Translate([Global] & "Tolerance", "Tolerance")
        InputBox6.Vysledek.Text = String.Empty
        InputBox7.Popis.Text = Translate([Global] & "Minimum", "Minimální") & " " & Translate([Global] & "Value", "hodnota")
        InputBox7.Vysledek.Text = String.Empty : InputBox7.Jednotka.Text = "pF"
        InputBox8.Popis.Text = Translate([Global] & "Maximum", "Maximální") & " " & Translate([Global] & "Value", "hodnota")
        InputBox8.Vysledek.Text = String.Empty : InputBox8.Jednotka.Text = "pF"
        InputBox9.Popis.Text = Translate(Prevody & "MaximumU", "Maximální napětí")
        InputBox9.Vysledek.Text = String.Empty : InputBox9.Jednotka.Text = "V"

        TabPage1.Text = Translate([Global] & "Node021", "Barevný kód tantalových kondenzátorů")

        GroupBox2.Text = Translate([Global] & "Group03", "Zadání")
        GroupBox3.Text = Translate([Global] & "Group04", "Výsledek")

        ' The tolerance buttons cmd1 to cmd9 form a three-by-three grid. Each button is placed
        ' right of or below an earlier one, so moving cmd1 moves the whole grid.
        With cmd1
            .Location = New Point(InputBox1.PopisVyber.Left + 24, InputBox1.Top)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate([Global] & "Black", "Černá")
        End With
        With cmd2
            .Location = New Point(cmd1.Left + cmd1.Width, cmd1.Top)
            .BackColor = Hneda : .Text = Translate([Global] & "Brown", "Hnědá")
        End With
        With cmd3
            .Location = New Point(cmd2.Left + cmd2.Width, cmd2.Top)
            .BackColor = Cervena : .Text = Translate([Global] & "Red", "Červená")
        End With
        With cmd4
            .Location = New Point(cmd1.Left, cmd1.Top + cmd1.Height)
            .BackColor = Oranzova : .Text = Translate([Global] & "Orange", "Oranžová")
        End With
        With cmd5
            .Location = New Point(cmd4.Left + cmd4.Width, cmd4.Top)
            .BackColor = Zluta : .Text = Translate([Global] & "Yellow", "Žlutá")
        End With
        With cmd6
            .Location = New Point(cmd5.Left + cmd5.Width, cmd5.Top)
            .BackColor = Zelena : .Text = Translate([Global] & "Green", "Zelená")
        End With
        With cmd7
            .Location = New Point(cmd4.Left, cmd4.Top + cmd4.Height)
            .BackColor = Modra : .Text = Translate([Global] & "Blue", "Modrá")
        End With
        With cmd8
            .Location = New Point(cmd7.Left + cmd7.Width, cmd7.Top)
            .BackColor = Seda : .Text = Translate([Global] & "Grey", "Šedá")
        End With
        With cmd9
            .Location = New Point(cmd8.Left + cmd8.Width, cmd8.Top)
            .BackColor = Bila : .Text = Translate([Global] & "White", "Bílá")
        End With

        ' Puts the next label one and a half button heights below the last tolerance row. The same
        ' gap is used before each later group.
        InputBox2.Top = cmd8.Top + cmd8.Height + (cmd8.Height / 2)

        ' The value buttons cmd10 to cmd15 fill two rows of three.
        With cmd10
            .Location = New Point(cmd1.Left, InputBox2.Top)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate([Global] & "Black", "Černá")
        End With
        With cmd11
            .Location = New Point(cmd10.Left + cmd10.Width, cmd10.Top)
            .BackColor = Oranzova : .Text = Translate([Global] & "Orange", "Oranžová")
        End With
        With cmd12
            .Location = New Point(cmd11.Left + cmd11.Width, cmd11.Top)
            .BackColor = Zluta : .Text = Translate([Global] & "Yellow", "Žlutá")
        End With
        With cmd13
            .Location = New Point(cmd10.Left, cmd10.Top + cmd10.Height)
            .BackColor = Zelena : .Text = Translate([Global] & "Green", "Zelená")
        End With
        With cmd14
            .Location = New Point(cmd13.Left + cmd13.Width, cmd13.Top)
            .BackColor = Modra : .Text = Translate([Global] & "Blue", "Modrá")
        End With
        ' cmd15 is aligned under cmd12, which puts it in the third column next to cmd14.
        With cmd15
            .Location = New Point(cmd12.Left, cmd12.Top + cmd12.Height)
            .BackColor = Seda : .Text = Translate([Global] & "Grey", "Šedá")
        End With
        ' Places the multiplier group, whose three buttons cmd16 to cmd18 form a single row.
        InputBox3.Top = cmd15.Top + cmd15.Height + (cmd15.Height / 2)

        With cmd16
            .Location = New Point(cmd1.Left, InputBox3.Top)
            .BackColor = Cerna : .ForeColor = Bila : .Text = Translate([Global] & "Black", "Černá")
        End With
        With cmd17
            .Location = New Point(cmd16.Left + cmd16.Width, cmd16.Top)
            .BackColor = Hneda : .Text = Translate([Global] & "Brown", "Hnědá")
        End With
        With cmd18
            .Location = New Point(cmd17.Left + cmd17.Width, cmd17.Top)
            .BackColor = Bila : .Text = Translate([Global] & "White", "Bílá")
        End With

        InputBox4.Top = cmd18.Top + cmd18.Height + (cmd18.Height / 2)

        ' The voltage buttons cmd19 to cmd23 take one full row and two buttons of a second row.
        With cmd19
            .Location = New Point(cmd1.Left, InputBox4.Top)
            .BackColor = Cervena : .Text = Translate([Global] & "Red", "Červená")
        End With
        With cmd20
            .Location = New Point(cmd19.Left + cmd19.Width, cmd19.Top)
            .BackColor = Oranzova : .Text = Translate([Global] & "Orange", "Oranžová")
        End With
        With cmd21
            .Location = New Point(cmd20.Left + cmd20.Width, cmd20.Top)
            .BackColor = Zluta : .Text = Translate([Global] & "Yellow", "Žlutá")
        End With
        With cmd22
            .Location = New Point(cmd19.Left, cmd19.Top + cmd19.Height)
            .BackColor = Zelena : .Text = Translate([Global] & "Green", "Zelená")
        End With
        With cmd23
            .Location = New Point(cmd22.Left + cmd22.Width, cmd22.Top)
            .BackColor = Seda : .Text = Translate([Global] & "Grey", "Šedá")
        End With

        ' GroupBox2 ends 10 pixels below cmd22, the lowest button. The result box and outer panel
        ' follow from that height.
        GroupBox2.Height = cmd22.Top + cmd22.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox9.Top + InputBox9.Height + 10

        ' Centres the picture vertically within the input group box, 30 pixels right of the button
        ' grid.
        PictureBox1.Location = New Point(cmd3.Left + cmd3.Width + 30, CInt(((GroupBox2.Height - PictureBox1.Height) / 2) + GroupBox2.Top))

        Panel2.Width = PictureBox1.Left + PictureBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

        ' Starts from the first ImageList image. The paint routines draw the colour marks over
        ' this bitmap.
        PictureBox1.Image = ImageList1.Images(0)
    End Sub

#Region "Modul"
    Dim Korekce As Byte = 10

    ''' <summary>
    ''' Takes this module's icon from the main window's image list, then builds the captions and
    ''' layout.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(21)
        NahrajList()
    End Sub

#Region "Tisk"
    ''' <summary>
    ''' Print state shared by BeginPrint and PrintPage. tLandscape defaults to landscape until the
    ''' print dialog updates it.
    ''' </summary>
    Dim pageWidth, pageHeight As Integer, tLandscape As Boolean = True, MaxColums, X, X0, X01, X02, X1, X11, X2, X3, W0, W1, W2, Y As Integer
    ''' <summary>
    ''' Fonts for the title, section headings and result lines. Their heights also set the vertical
    ''' spacing in PrintPage.
    ''' </summary>
    Dim tableFont As Font = New Drawing.Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As Font = New Drawing.Font("Arial", 10, FontStyle.Underline Or FontStyle.Bold)
    Dim itemFont As Font = New Drawing.Font("Arial", 10)
    Private itm, k As Integer

    ''' <summary>
    ''' Applies the shared margins and computes the printable size. X1 is the left margin and X2
    ''' indents item lines by 30 units.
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
            X1 = .Margins.Left
            X2 = X1 + 30
        End With

        ' In landscape the paper's width and height swap roles, so the printable size is
        ' recomputed from the exchanged dimensions.
        If PrintDocument1.DefaultPageSettings.Landscape = True Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If
        ' Resets the page counter before each print run, since the same PrintDocument is reused by
        ' preview and print.
        itm = 0
    End Sub

    ''' <summary>
    ''' Draws a single page in three parts: a header with the module icon and title, the picture and
    ''' result rows when TabPage1 is selected, and a footer.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim marginBounds As Rectangle = e.MarginBounds
        k += 1
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        '=======================================================================
        '                              H E A D E R
        '=======================================================================

        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, marginBounds.Left + ModulIcon.Width + 5, marginBounds.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))
        ' The icon sits at the top-left margin corner. The title above it is drawn to its right,
        ' vertically centred on the icon's height.
        Dim HeaderImage As Rectangle = New Rectangle(marginBounds.Left, marginBounds.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, HeaderImage)

        Dim HeaderLine As Pen = New Pen(Color.Black, 3)
        e.Graphics.DrawLine(HeaderLine, marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5, marginBounds.Width + marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5)
        HeaderLine.Dispose()

        ' Content starts 30 units below the icon, which leaves room for the 3-unit header rule
        ' drawn 5 units under it.
        Y = marginBounds.Top + ModulIcon.Height + 30

        '=======================================================================
        '                             O B S A H    T I S K U
        '=======================================================================

        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' The picture is printed at its on-screen pixel size. Each result line then advances Y
            ' by one item-font height.
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + itemFont.Height + 10
            Dim ObrazekPrilohy As Rectangle = New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
            e.Graphics.DrawImage(PictureBox1.Image, ObrazekPrilohy)
            Y = Y + PictureBox1.Height + 15
            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + itemFont.Height + 10
            e.Graphics.DrawString(InputBox5.Popis.Text & ":   " & InputBox5.Vysledek.Text & " " & InputBox5.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox6.Popis.Text & ":   " & InputBox6.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox7.Popis.Text & ":   " & InputBox7.Vysledek.Text & " " & InputBox7.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox8.Popis.Text & ":   " & InputBox8.Vysledek.Text & " " & InputBox8.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox9.Popis.Text & ":   " & InputBox9.Vysledek.Text & " " & InputBox9.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        End If

        '=======================================================================
        '                                   F O O T E R
        '=======================================================================
        Dim FooterLine As Pen = New Pen(Color.Black, 1)
        ' The footer rule lies 28 units above the bottom margin, and the footer text 22 units
        ' above it, so both stay inside the margin bounds.
        e.Graphics.DrawLine(FooterLine, marginBounds.Left, marginBounds.Top + marginBounds.Height - 28, marginBounds.Width + marginBounds.Left, marginBounds.Top + marginBounds.Height - 28)
        FooterLine.Dispose()

        Dim LineSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, marginBounds.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, marginBounds.Left, marginBounds.Top + marginBounds.Height - 22)

        LineSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, marginBounds.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, marginBounds.Width + marginBounds.Left - LineSize.Width, marginBounds.Top + marginBounds.Height - 22)

        itm = itm + 1
        ' All output fits on one page, so printing always stops after this page.
        e.HasMorePages = False
    End Sub
#End Region
    'Http://www.codeproject.com/Articles/5428/High-Performance-Printing-with-NET-Ideal-for-Poin
    'http://www.codeproject.com/Articles/1201/Icon-in-Code
    'http://www.codeproject.com/Articles/1066/Several-ways-of-drawing-lines-in-NET
#End Region

    ''' <summary>
    ''' Returns a Graphics that draws directly onto the bitmap shown in PictureBox1, so each new
    ''' mark is painted over the earlier ones. The caller must dispose the returned Graphics.
    ''' </summary>
    Public Function GetGRaphicsObject() As Graphics
        Dim B As Bitmap = PictureBox1.Image
        PictureBox1.Image = B
        Dim g As Graphics = Graphics.FromImage(B)
        Return g
    End Function

    ''' <summary>
    ''' Paints the tolerance mark as a small ellipse at the top of the picture, then recomputes the
    ''' results.
    ''' </summary>
    Private Sub Tolerance()
        Dim g As Graphics = GetGRaphicsObject()
        Dim backBrush As SolidBrush = New SolidBrush(FillTolerance)
        g.FillEllipse(backBrush, 33, 1, 34, 13)
        backBrush.Dispose() : g.Dispose()
        Me.Invalidate()
        Vypocet()
    End Sub
    ''' <summary>
    ''' Paints the value mark as the upper half of the ellipse in the box (19, 2, 61, 36). The sweep
    ''' of −180 degrees from 0 covers the top half.
    ''' </summary>
    Private Sub Hodnota()
        Dim g As Graphics = GetGRaphicsObject()
        Dim backBrush As SolidBrush = New SolidBrush(FillHodnota)
        g.FillPie(backBrush, 19, 2, 61, 36, 0, -180)
        backBrush.Dispose() : g.Dispose()
        Me.Invalidate()
        ' The half-ellipse covers the tolerance ellipse's area, so the tolerance mark is repainted
        ' on top. This also runs Vypocet a second time.
        Tolerance()
        Vypocet()
    End Sub
    ''' <summary>
    ''' Paints the multiplier as a 20-pixel circle in the middle of the picture. Marks painted later
    ''' can cover parts of it.
    ''' </summary>
    Private Sub Nasobek()
        Dim g As Graphics = GetGRaphicsObject()
        Dim backBrush As SolidBrush = New SolidBrush(FillNasobek)
        g.FillEllipse(backBrush, 40, 28, 20, 20)
        backBrush.Dispose() : g.Dispose()
        Me.Invalidate()
        Vypocet()
    End Sub
    ''' <summary>
    ''' Paints the voltage mark as the lower half of an ellipse whose box starts at y = 38, directly
    ''' below the value mark.
    ''' </summary>
    Private Sub Napeti()
        Dim g As Graphics = GetGRaphicsObject()
        Dim backBrush As SolidBrush = New SolidBrush(FillNapeti)
        g.FillPie(backBrush, 19, 38, 61, 36, 0, 180)
        backBrush.Dispose() : g.Dispose()
        Me.Invalidate()
        Vypocet()
    End Sub

    ''' <summary>
    ''' Black, brown and white tolerance colours give −20 %/+30 %. The other six colours give −20
    ''' %/+50 %.
    ''' </summary>
    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
        FillTolerance = Cerna : p1 = 20 : p11 = 30 : pp1 = "-20% +30%" : Tolerance()
    End Sub
    Private Sub cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
        FillTolerance = Hneda : p1 = 20 : p11 = 30 : pp1 = "-20% +30%" : Tolerance()
    End Sub
    Private Sub cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3.Click
        ' p1 and p11 must agree with the pp1 text, because the text is displayed while the numbers
        ' feed the limit calculation.
        FillTolerance = Cervena : p1 = 20 : p11 = 50 : pp1 = "-20% +50%" : Tolerance()
    End Sub
    Private Sub cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        FillTolerance = Oranzova : p1 = 20 : p11 = 50 : pp1 = "-20% +50%" : Tolerance()
    End Sub
    Private Sub cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd5.Click
        FillTolerance = Zluta : p1 = 20 : p11 = 50 : pp1 = "-20% +50%" : Tolerance()
    End Sub
    Private Sub cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd6.Click
        FillTolerance = Zelena : p1 = 20 : p11 = 50 : pp1 = "-20% +50%" : Tolerance()
    End Sub
    Private Sub cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd7.Click
        FillTolerance = Modra : p1 = 20 : p11 = 50 : pp1 = "-20% +50%" : Tolerance()
    End Sub
    Private Sub cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd8.Click
        FillTolerance = Seda : p1 = 20 : p11 = 50 : pp1 = "-20% +50%" : Tolerance()
    End Sub
    Private Sub cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        FillTolerance = Bila : p1 = 20 : p11 = 30 : pp1 = "-20% +30%" : Tolerance()
    End Sub
    ''' <summary>
    ''' Each value colour stores the value that Vypocet multiplies by the multiplier. For example,
    ''' black stores 150.
    ''' </summary>
    Private Sub cmd10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd10.Click
        FillHodnota = Cerna : p2 = 150 : Hodnota()
    End Sub
    Private Sub cmd11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd11.Click
        FillHodnota = Oranzova : p2 = 100 : Hodnota()
    End Sub
    Private Sub cmd12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd12.Click
        FillHodnota = Zluta : p2 = 220 : Hodnota()
    End Sub
    Private Sub cmd13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd13.Click
        FillHodnota = Zelena : p2 = 330 : Hodnota()
    End Sub
    Private Sub cmd14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd14.Click
        FillHodnota = Modra : p2 = 680 : Hodnota()
    End Sub
    Private Sub cmd15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd15.Click
        FillHodnota = Seda : p2 = 470 : Hodnota()
    End Sub
    ''' <summary>
    ''' The multiplier colours scale the value in picofarads: white 1000, black 10000 and brown
    ''' 100000.
    ''' </summary>
    Private Sub cmd16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd16.Click
        FillNasobek = Cerna : p3 = 10000 : Nasobek()
    End Sub
    ''' <summary>
    ''' Each voltage colour stores its rating as display text only. Vypocet copies this text
    ''' unchanged into the voltage row.
    ''' </summary>
    Private Sub cmd19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd19.Click
        FillNapeti = Cervena : p4 = "40" : Napeti()
    End Sub
    Private Sub cmd17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd17.Click
        FillNasobek = Hneda : p3 = 100000 : Nasobek()
    End Sub
    Private Sub cmd18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd18.Click
        FillNasobek = Bila : p3 = 1000 : Nasobek()
    End Sub
    Private Sub cmd20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd20.Click
        FillNapeti = Oranzova : p4 = "25" : Napeti()
    End Sub
    Private Sub cmd21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd21.Click
        FillNapeti = Zluta : p4 = "10" : Napeti()
    End Sub
    Private Sub cmd22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd22.Click
        ' The comma is part of the displayed text and is never parsed as a number.
        FillNapeti = Zelena : p4 = "6,3" : Napeti()
    End Sub
    Private Sub cmd23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd23.Click
        FillNapeti = Seda : p4 = "16" : Napeti()
    End Sub
End Class
