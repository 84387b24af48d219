''' <summary>
''' Decodes the colour marking of Tesla disc capacitors. The user clicks one button for the
''' dielectric colour and one for the capacitance colour. Each click stores a code in p1 or p2 and,
''' except for cmd16, paints the chosen colour onto the capacitor picture. Vypocet looks up the
''' p1/p2 pair in a fixed If chain and writes the nominal value with its pF or nF unit and the
''' dielectric label into the result boxes. If the pair is not in the table it shows a warning
''' instead. Printing runs through PrintDocument1: BeginPrint prepares the margins and text columns,
''' then PrintPage draws the whole report on a single page.
''' </summary>
Public Class Prevody_BKTesla

    ''' <summary>
    ''' Colour that Dielektrikum paints into the upper ellipse of the picture; the dielectric
    ''' buttons set it before calling Dielektrikum.
    ''' </summary>
    Private FillDielektrikum As Color
    ''' <summary>
    ''' Colour that Kapacita paints into the round spot of the picture; the capacitance buttons set
    ''' it before calling Kapacita.
    ''' </summary>
    Private FillKapacita As Color

    ''' <summary>
    ''' Dielectric code read by Vypocet: grey 1, violet 2, green 3, brown 4, red 5. It is 0 before
    ''' any click and after Smazat, and Vypocet rejects 0.
    ''' </summary>
    Dim p1 As Byte
    ''' <summary>
    ''' Capacitance code 1 to 11 read by Vypocet, set by cmd6 to cmd16. Codes are not in button
    ''' order, for example white is 1 and black is 8.
    ''' </summary>
    Dim p2 As Byte

    Private Sub NahrajList()
        ' Key prefixes for Translate; the second argument of each Translate call is the text used
        ' as the default.
        Dim sZnakovani As String = Language & "/Prev_BKTesla/"
        Dim sGlobal As String = Language & "/Global/"

        InputBox1.Popis.Text = Translate(sZnakovani & "Item01", "Barevné označení dielektrika")
        InputBox2.Popis.Text = Translate(sZnakovani & "Item02", "Barevné označení kapacity")
        InputBox3.Popis.Text = Translate(sGlobal & "Nominal", "Nominální") & " " & Translate(sGlobal & "Value", "hodnota")
        InputBox3.Vysledek.Text = String.Empty
        InputBox3.Jednotka.Text = "pF"
        InputBox4.Popis.Text = Translate(sZnakovani & "Vysledek02", "Materiál dielektrika")
        InputBox4.Vysledek.Text = String.Empty

        TabPage1.Text = Translate(sGlobal & "Node019", "Barevný kód diskových konenzátorů Tesla")
        GroupBox2.Text = Translate(sGlobal & "Group03", "Zadání")
        GroupBox3.Text = Translate(sGlobal & "Group04", "Výsledek")

        ' Dielectric buttons form two rows, cmd1 to cmd3 and then cmd4 to cmd5. Each button is
        ' placed at the right edge of the previous one or below the first button of the row above,
        ' so moving cmd1 moves the whole grid.
        With cmd1
            .Location = New Point(InputBox1.PopisVyber.Left + 24, InputBox1.Top)
            .BackColor = Hneda
            .Text = Translate(sGlobal & "Brown", "Hnědá")
        End With

        With cmd2
            .Location = New Point(cmd1.Left + cmd1.Width, cmd1.Top)
            .BackColor = Cervena
            .Text = Translate(sGlobal & "Red", "Červená")
        End With

        With cmd3
            .Location = New Point(cmd2.Left + cmd2.Width, cmd2.Top)
            .BackColor = Zelena
            .Text = Translate(sGlobal & "Green", "Zelená")
        End With

        With cmd4
            .Location = New Point(cmd1.Left, cmd1.Top + cmd1.Height)
            .BackColor = Fialova
            .Text = Translate(sGlobal & "Violet", "Fialová")
        End With

        With cmd5
            .Location = New Point(cmd4.Left + cmd4.Width, cmd4.Top)
            .BackColor = Seda
            .Text = Translate(sGlobal & "Grey", "Šedá")
        End With

        ' Pushes the capacitance block half a button height below the last dielectric row. For
        ' example, with cmd5.Top 40 and Height 24 the result is 40 + 24 + 12 = 76.
        InputBox2.Top = CInt(cmd5.Top + (cmd5.Height) + (cmd5.Height / 2))

        ' Capacitance buttons are laid out in rows of three starting at InputBox2.Top: cmd6 to
        ' cmd8, cmd9 to cmd11, cmd12 to cmd14, then cmd15 and cmd16.
        With cmd6
            .Location = New Point(cmd1.Left, InputBox2.Top)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sGlobal & "Black", "Černá")
        End With

        With cmd7
            .Location = New Point(cmd6.Left + cmd6.Width, cmd6.Top)
            .BackColor = Hneda
            .Text = Translate(sGlobal & "Brown", "Hnědá")
        End With

        With cmd8
            .Location = New Point(cmd7.Left + cmd7.Width, cmd7.Top)
            .BackColor = Cervena
            .Text = Translate(sGlobal & "Red", "Červená")
        End With

        With cmd9
            .Location = New Point(cmd6.Left, cmd6.Top + cmd6.Height)
            .BackColor = Oranzova
            .Text = Translate(sGlobal & "Orange", "Oranžová")
        End With

        With cmd10
            .Location = New Point(cmd9.Left + cmd9.Width, cmd9.Top)
            .BackColor = Zluta
            .Text = Translate(sGlobal & "Yellow", "Žlutá")
        End With

        With cmd11
            .Location = New Point(cmd10.Left + cmd10.Width, cmd10.Top)
            .BackColor = Zelena
            .Text = Translate(sGlobal & "Green", "Zelená")
        End With

        With cmd12
            .Location = New Point(cmd9.Left, cmd9.Top + cmd9.Height)
            .BackColor = Modra
            .Text = Translate(sGlobal & "Blue", "Modrá")
        End With

        With cmd13
            .Location = New Point(cmd12.Left + cmd12.Width, cmd12.Top)
            .BackColor = Fialova
            .Text = Translate(sGlobal & "Violet", "Fialová")
        End With

        With cmd14
            .Location = New Point(cmd13.Left + cmd13.Width, cmd13.Top)
            .BackColor = Seda
            .Text = Translate(sGlobal & "Grey", "Šedá")
        End With

        With cmd15
            .Location = New Point(cmd12.Left, cmd12.Top + cmd12.Height)
            .BackColor = Bila
            .Text = Translate(sGlobal & "White", "Bílá")
        End With

        ' cmd16 gets no BackColor here and keeps the colour set in the designer.
        With cmd16
            .Location = New Point(cmd15.Left + cmd15.Width, cmd15.Top)
            .Text = Translate(sGlobal & "Any", "Žádná")
        End With

        ' Sizes the input group to enclose the last button row plus a 10 px margin.
        GroupBox2.Height = cmd15.Top + cmd15.Height + 10

        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        ' The result group and Panel2 are stacked below the input group with 5 px gaps, so both
        ' depend on the button layout computed above.
        GroupBox3.Height = InputBox4.Top + InputBox4.Height + 10
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

        ' Places the picture 30 px right of the first dielectric row and centres it vertically in
        ' GroupBox2. For example, a group at top 10 with height 200 and a 100 px picture gives Y =
        ' 50 + 10 = 60.
        PictureBox1.Location = New Point(cmd3.Left + cmd3.Width + 30, CInt(((GroupBox2.Height - PictureBox1.Height) / 2) + GroupBox2.Top))
        Panel2.Width = PictureBox1.Left + PictureBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

        ' Image 0 is the unpainted capacitor that Dielektrikum and Kapacita draw on and that
        ' Smazat and cmd16 restore.
        PictureBox1.Image = ImageList1.Images(0)

    End Sub

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(19)
        ' Enter and Escape on this form trigger the main window's calculate and close buttons.
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        Me.NahrajList()

    End Sub

#Region "  PrintDocument  "
    Dim pageWidth As Integer
    Dim pageHeight As Integer
    Dim tLandscape As Boolean = True

    Private tableFont As New Font("Tahoma", CSng(VeliskostFontNadpis), FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Underline Or FontStyle.Bold)
    Private itemFont As New Font("Arial", 10)
    Private Korekce As Byte = 10

    Dim MaxColums As Integer
    Dim X As Integer
    Dim X0, X01, X02, X1, X11, X2, X3 As Integer
    Dim W0, W1, W2 As Integer   'Sířka sloupců
    Dim Y As Integer            'Start tisku ve svisle
    Dim itm As Integer
    Dim l As Integer

    ''' <summary>
    ''' Runs once per print job, before any page. It copies the shared margin settings into the page
    ''' settings, computes the printable area, and sets X1 at the left margin and X2 30 units
    ''' further in for indented lines.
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

        ' In landscape the paper's width and height are swapped. For example, 827 x 1169 paper
        ' with margins of 50 gives a pageWidth of 727 in portrait and 1069 in landscape.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                '' Pokud je výchozí orientace na šířku - Landscape=True
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If

        itm = 0

    End Sub

    ''' <summary>
    ''' Draws the header, the content of the selected tab and the footer, all positioned from the
    ''' margin bounds, with Y advancing down the page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim R1 As Rectangle = e.MarginBounds

        l += 1

        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        '' Záhlaví
        e.Graphics.DrawString(Label1.Text, TableFont, Brushes.Black, CSng(R1.Left + ModulIcon.Width + 5), CSng(R1.Top + (ModulIcon.Height / 2) - (TableFont.Height / 2)))
        ' The module icon sits at the top-left corner of the margin area, and the title above is
        ' vertically centred against the icon's height.
        Dim RF As Rectangle = New Rectangle(R1.Left, R1.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, RF)
        Dim p As New Pen(Drawing.Color.Black, 3)
        ' A 3 px rule under the header spans the full margin width.
        e.Graphics.DrawLine(p, R1.Left, R1.Top + ModulIcon.Height + 5, R1.Width + R1.Left, R1.Top + ModulIcon.Height + 5)

        '' Obsah
        Y = R1.Top + ModulIcon.Height + 30
        ' Only TabPage1 has content; any other selected tab prints just the header and footer.
        Select Case TabControl1.SelectedTab.Name
            Case "TabPage1"
                e.Graphics.DrawString(GroupBox2.Text, HeaderFont, Brushes.Black, CSng(X1), CSng(Y))
                Y += ItemFont.Height + 10

                ' Prints the on-screen picture, including the painted colours, at its pixel size
                ' and indented to X2.
                RF = New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
                e.Graphics.DrawImage(PictureBox1.Image, RF)
                Y += PictureBox1.Height + 15
                e.Graphics.DrawString(GroupBox3.Text, HeaderFont, Brushes.Black, CSng(X1), CSng(Y))
                Y += ItemFont.Height + 10
                ' Prints the current result texts, so these lines show only the captions if
                ' Vypocet has not succeeded yet.
                e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, ItemFont, Brushes.Black, CSng(X2), CSng(Y))
                Y += ItemFont.Height
                e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text, ItemFont, Brushes.Black, CSng(X2), CSng(Y))

        End Select

        p.Dispose()
        p = New Pen(Drawing.Color.Black, 1)
        ' A thin footer rule lies 28 units above the bottom margin, and the footer text sits 22
        ' units above it.
        e.Graphics.DrawLine(p, R1.Left, R1.Top + R1.Height - 28, R1.Width + R1.Left, R1.Top + R1.Height - 28)
        p.Dispose()

        Dim SF As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, ItemFont, R1.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, ItemFont, Brushes.Black, R1.Left, CSng(R1.Top + R1.Height - 22))
        SF = e.Graphics.MeasureString(My.Application.Info.Copyright, ItemFont, R1.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, ItemFont, Brushes.Black, CSng(R1.Width + R1.Left - SF.Width), CSng(R1.Top + R1.Height - 22))

        itm += 1

        ' The report always fits on one page, so printing stops after this page.
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Returns a Graphics drawing onto the bitmap shown in PictureBox1, so any fill appears in the
    ''' picture and in the printout. PictureBox1.Image must be a Bitmap, and the caller disposes the
    ''' Graphics.
    ''' </summary>
    Public Function GetGRaphicsObject() As Graphics
        Dim BMP As Bitmap
        BMP = PictureBox1.Image
        PictureBox1.Image = BMP
        Return Graphics.FromImage(BMP)
    End Function

    ''' <summary>
    ''' Paints FillDielektrikum into the 34 x 13 ellipse at (33, 2), which is the dielectric mark on
    ''' the picture.
    ''' </summary>
    Private Sub Dielektrikum()
        Dim Graphic As Graphics
        Graphic = GetGRaphicsObject()
        Dim myBrush As New SolidBrush(FillDielektrikum)
        Graphic.FillEllipse(myBrush, 33, 2, 34, 13)
        myBrush.Dispose()
        Graphic.Dispose()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Paints FillKapacita into the 20 x 20 circle at (40, 28), which is the capacitance mark on
    ''' the picture.
    ''' </summary>
    Private Sub Kapacita()
        Dim Graphic As Graphics
        Graphic = GetGRaphicsObject()
        Dim myBrush As New SolidBrush(FillKapacita)
        Graphic.FillEllipse(myBrush, 40, 28, 20, 20)
        myBrush.Dispose()
        Graphic.Dispose()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Brown dielectric gives code 4, which Vypocet maps to N2000.
    ''' </summary>
    Private Sub cmd1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd1.Click
        FillDielektrikum = Hneda
        Me.Dielektrikum()
        p1 = 4
    End Sub

    ''' <summary>
    ''' Capacitance "none" restores the blank picture, which also clears the capacitance spot, then
    ''' repaints the dielectric ellipse with the last chosen colour so it stays visible. Code 11 is
    ''' valid in the table only for grey (10 pF) and green (18 pF).
    ''' </summary>
    Private Sub cmd16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd16.Click
        PictureBox1.Image = ImageList1.Images(0)
        Me.Dielektrikum()
        p2 = 11
    End Sub

    ''' <summary>
    ''' Black capacitance gives code 8, for example 6,8 pF with grey or violet and 680 pF with red.
    ''' </summary>
    Private Sub cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd6.Click
        FillKapacita = Cerna
        Me.Kapacita()
        p2 = 8
    End Sub

    ''' <summary>
    ''' Red dielectric gives code 5 (N6000), the only dielectric whose table entries include nF.
    ''' </summary>
    Private Sub cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
        FillDielektrikum = Cervena
        Me.Dielektrikum()
        p1 = 5
    End Sub

    Private Sub cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3.Click
        FillDielektrikum = Zelena
        Me.Dielektrikum()
        p1 = 3
    End Sub

    Private Sub cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        FillDielektrikum = Fialova
        Me.Dielektrikum()
        p1 = 2
    End Sub

    Private Sub cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd5.Click
        FillDielektrikum = Seda
        Me.Dielektrikum()
        p1 = 1
    End Sub

    Private Sub cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd7.Click
        FillKapacita = Hneda
        Me.Kapacita()
        p2 = 9
    End Sub

    Private Sub cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd8.Click
        FillKapacita = Cervena
        Me.Kapacita()
        p2 = 5
    End Sub

    Private Sub cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        FillKapacita = Oranzova
        Me.Kapacita()
        p2 = 3
    End Sub

    Private Sub cmd10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd10.Click
        FillKapacita = Zluta
        Me.Kapacita()
        p2 = 2
    End Sub

    Private Sub cmd11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd11.Click
        FillKapacita = Zelena
        Me.Kapacita()
        p2 = 10
    End Sub

    Private Sub cmd12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd12.Click
        FillKapacita = Modra
        Me.Kapacita()
        p2 = 6
    End Sub

    Private Sub cmd13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd13.Click
        FillKapacita = Fialova
        Me.Kapacita()
        p2 = 7
    End Sub

    Private Sub cmd14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd14.Click
        FillKapacita = Seda
        Me.Kapacita()
        p2 = 4
    End Sub

    Private Sub cmd15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd15.Click
        FillKapacita = Bila
        Me.Kapacita()
        p2 = 1
    End Sub

#End Region

    ''' <summary>
    ''' Opens a maximised print preview of PrintDocument1. Any exception is reported through
    ''' StandardChyba, and the dialog is always disposed.
    ''' </summary>
    Public Sub TiskNahled()
        Dim ppv As New PrintPreviewDialog

        Try
            ppv.UseAntiAlias = True
            ppv.Document = PrintDocument1

            ppv.WindowState = FormWindowState.Maximized
            ppv.ShowDialog()
        Catch
            StandardChyba()
        Finally
            ppv.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight away with the current page settings and no dialog.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Prints only if the user confirms the print dialog with OK, after recording the chosen
    ''' landscape setting in tLandscape.
    ''' </summary>
    Public Sub TiskMenu()
        Dim DialogResult As System.Windows.Forms.DialogResult

        ''Nastavení PrintDialog
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            DialogResult = PrintDialog1.ShowDialog()
            If DialogResult = System.Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try

    End Sub

    ''' <summary>
    ''' Resets the form: clears both results and sets p1 and p2 to 0, so Vypocet warns until new
    ''' colours are picked. It also restores the blank picture.
    ''' </summary>
    Public Sub Smazat()

        InputBox3.Focus()
        InputBox3.Vysledek.Text = String.Empty
        InputBox4.Vysledek.Text = String.Empty
        p1 = Nothing
        p2 = Nothing

        Panel2.Focus()
        InputBox3.Focus()

        PictureBox1.Image = ImageList1.Images(0)

        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' Maps the p1/p2 pair to a dielectric label and a value string with a decimal comma. For
    ''' example, violet (p1 2) with white (p2 1) gives N750 and 10 pF. Pairs not listed, including
    ''' any pair containing 0, show a warning and return, leaving the previous results in place.
    ''' </summary>
    Public Sub Vypocet()
        Dim sPrev_BKTesla As String = Language & "/Prev_BKTesla/"
        Dim sGlobal As String = Language & "/Global/"

        Dim Nazev2 As String = Nothing
        Dim Hodnota As String = Nothing
        ' Unit flag: 0 means pF and 1 means nF.
        Dim Jednotka As Byte = Nothing

        If (p1 = 1) And (p2 = 1) Then
            Nazev2 = "N047"
            Hodnota = "1"
        ElseIf (p1 = 1) And (p2 = 2) Then
            Nazev2 = "N047"
            Hodnota = "1,5"
        ElseIf (p1 = 1) And (p2 = 3) Then
            Nazev2 = "N047"
            Hodnota = "2,2"
        ElseIf (p1 = 1) And (p2 = 4) Then
            Nazev2 = "N047"
            Hodnota = "2,7"
        ElseIf (p1 = 1) And (p2 = 5) Then
            Nazev2 = "N047"
            Hodnota = "3,3"
        ElseIf (p1 = 1) And (p2 = 6) Then
            Nazev2 = "N047"
            Hodnota = "4,7"
        ElseIf (p1 = 1) And (p2 = 7) Then
            Nazev2 = "N047"
            Hodnota = "5,6"
        ElseIf (p1 = 1) And (p2 = 8) Then
            Nazev2 = "N047"
            Hodnota = "6,8"
        ElseIf (p1 = 1) And (p2 = 9) Then
            Nazev2 = "N047"
            Hodnota = "8,2"
        ElseIf (p1 = 1) And (p2 = 11) Then
            Nazev2 = "N047"
            Hodnota = "10"
        ElseIf (p1 = 2) And (p2 = 6) Then
            Nazev2 = "N750"
            Hodnota = "4,7"
        ElseIf (p1 = 2) And (p2 = 7) Then
            Nazev2 = "N750"
            Hodnota = "5,6"
        ElseIf (p1 = 2) And (p2 = 8) Then
            Nazev2 = "N750"
            Hodnota = "6,8"
        ElseIf (p1 = 2) And (p2 = 9) Then
            Nazev2 = "N750"
            Hodnota = "8,2"
        ElseIf (p1 = 2) And (p2 = 1) Then
            Nazev2 = "N750"
            Hodnota = "10"
        ElseIf (p1 = 2) And (p2 = 10) Then
            Nazev2 = "N750"
            Hodnota = "12"
        ElseIf (p1 = 2) And (p2 = 2) Then
            Nazev2 = "N750"
            Hodnota = "15"
        ElseIf (p1 = 3) And (p2 = 9) Then
            Nazev2 = "N1500"
            Hodnota = "8,2"
        ElseIf (p1 = 3) And (p2 = 1) Then
            Nazev2 = "N1500"
            Hodnota = "10"
        ElseIf (p1 = 3) And (p2 = 10) Then
            Nazev2 = "N1500"
            Hodnota = "12"
        ElseIf (p1 = 3) And (p2 = 2) Then
            Nazev2 = "N1500"
            Hodnota = "15"
        ElseIf (p1 = 3) And (p2 = 11) Then
            Nazev2 = "N1500"
            Hodnota = "18"
        ElseIf (p1 = 3) And (p2 = 3) Then
            Nazev2 = "N1500"
            Hodnota = "22"
        ElseIf (p1 = 3) And (p2 = 4) Then
            Nazev2 = "N1500"
            Hodnota = "27"
        ElseIf (p1 = 4) And (p2 = 8) Then
            Nazev2 = "N2000"
            Hodnota = "68"
        ElseIf (p1 = 4) And (p2 = 1) Then
            Nazev2 = "N2000"
            Hodnota = "100"
        ElseIf (p1 = 4) And (p2 = 2) Then
            Nazev2 = "N2000"
            Hodnota = "150"
        ElseIf (p1 = 4) And (p2 = 3) Then
            Nazev2 = "N2000"
            Hodnota = "220"
        ElseIf (p1 = 4) And (p2 = 5) Then
            Nazev2 = "N2000"
            Hodnota = "330"
        ElseIf (p1 = 4) And (p2 = 6) Then
            Nazev2 = "N2000"
            Hodnota = "470"

        ElseIf (p1 = 5) And (p2 = 5) Then
            Nazev2 = "N6000"
            Hodnota = "330"
        ElseIf (p1 = 5) And (p2 = 6) Then
            Nazev2 = "N6000"
            Hodnota = "470"
        ElseIf (p1 = 5) And (p2 = 8) Then
            Nazev2 = "N6000"
            Hodnota = "680"
        ElseIf (p1 = 5) And (p2 = 1) Then
            ' Red dielectric with white capacitance is the only entry in nF, 1 nF, and it sets the
            ' unit flag.
            Nazev2 = "N6000"
            Hodnota = "1"
            Jednotka = 1

        Else
            ' Exit Sub skips the output assignments, so earlier result texts remain visible after
            ' an invalid pair.
            MessageBox.Show(Translate(sPrev_BKTesla & "Err01", "Chybné zadání barevného označení. Zkontroluj barevné označení podle kondenzátoru") & ".", Translate(sGlobal & "ErrInput", "Chyba zadání"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        InputBox3.Vysledek.Text = Hodnota
        ' The unit label is set on every successful lookup, so a pF result replaces an earlier nF
        ' label.
        If Jednotka = 1 Then
            InputBox3.Jednotka.Text = "nF"
            Jednotka = Nothing
        Else
            InputBox3.Jednotka.Text = "pF"
        End If

        ' The dielectric label goes into the second result box and is printed by PrintPage as the
        ' material line.
        InputBox4.Vysledek.Text = Nazev2

    End Sub

End Class
