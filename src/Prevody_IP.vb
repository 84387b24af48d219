''' <summary>
''' Lets the user build an IP protection code from four drop-down lists and shows the code with a
''' translated description of each part. Each list's SelectedVyber handler writes descriptions into
''' the shared IPxxTextyy fields and then calls Refresh_Vysledek, which rebuilds Label2 and TextBox1
''' from those fields. NahrajList runs from Load: it translates captions, fills the lists, selects
''' the first entry of each, sizes the group boxes and refreshes the result. Printing goes through
''' PrintDocument1: BeginPrint sets margins, the printable size and column positions, and resets the
''' page counter. PrintPage then draws a header, the input code and the result text, splitting
''' TextBox1 across pages by character offset.
''' </summary>
Public Class Prevody_IP
    ''' <summary>
    ''' IP01Text01 and IP01Text03 are headings set once in NahrajList; IP01Text02 and IP01Text04 are
    ''' the solid-object and touch descriptions that the first-digit handler chooses.
    ''' </summary>
    Dim IP01Text01, IP01Text02, IP01Text03, IP01Text04 As String
    ''' <summary>
    ''' Heading and water-protection description; the second-digit handler sets the description.
    ''' </summary>
    Dim IP02Text01, IP02Text02 As String
    ''' <summary>
    ''' The InputBox3 handler sets both to empty when the blank entry is chosen, and
    ''' Refresh_Vysledek then leaves this block out.
    ''' </summary>
    Dim IP03Text01, IP03Text02 As String
    ''' <summary>
    ''' Supplementary-letter description; empty when the blank entry is chosen, so the result text
    ''' ends without it.
    ''' </summary>
    Dim IP04Text01 As String

    'Tisek
    Dim pageWidth, pageHeight As Integer
    ''' <summary>
    ''' Copied from the page settings in TiskMenu after the user confirms the print dialog.
    ''' </summary>
    Dim tLandscape As Boolean = True
    Dim MaxColums As Integer
    ''' <summary>
    ''' BeginPrint assigns X1 (left margin), X2 (30 units further in, for indented text) and X3
    ''' (pageWidth - 30, used as the body text width). PrintPage uses Y as the running vertical
    ''' position on the page.
    ''' </summary>
    Dim X, X0, X01, X02, X1, X11, X2, X3, W0, W1, W2, Y As Integer
    ''' <summary>
    ''' Used only for the printed title beside the module icon.
    ''' </summary>
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Font("Arial", 10)
    Dim Korekce As Byte = 10
    ''' <summary>
    ''' Number of pages printed in the current job. BeginPrint resets it to 0, and PrintPage
    ''' increments it after each page and treats 0 as the first page.
    ''' </summary>
    Dim itm As Integer


    ''' <summary>
    ''' Label2 joins "IP " with the four selected texts, and Trim drops the trailing space when the
    ''' lists are empty; for example 5, 4, blank, blank gives "IP 54". TextBox1 stacks the
    ''' description blocks, separated by blank lines, with the supplementary-letter text last.
    ''' </summary>
    Public Sub Refresh_Vysledek()
        'Vypis
        Dim tString As String = Trim("IP " + Me.InputBox1.PopisVyber.Text + Me.InputBox2.PopisVyber.Text + Me.InputBox3.PopisVyber.Text)
        tString += Me.InputBox4.PopisVyber.Text
        Me.Label2.Text = Trim(tString)

        ' IP03Text01 is empty only when no letter is chosen in InputBox3, so this layout omits the
        ' touch-letter block entirely.
        If IP03Text01 = String.Empty Then
            TextBox1.Text = IP01Text01 + " " + IP01Text02 + ControlChars.NewLine + IP01Text03 + " " + IP01Text04 + ControlChars.NewLine + ControlChars.NewLine + IP02Text01 + " " + IP02Text02 + ControlChars.NewLine + ControlChars.NewLine + IP04Text01
        Else
            TextBox1.Text = IP01Text01 + " " + IP01Text02 + ControlChars.NewLine + IP01Text03 + " " + IP01Text04 + ControlChars.NewLine + ControlChars.NewLine _
                              + IP02Text01 + " " + IP02Text02 + ControlChars.NewLine + ControlChars.NewLine + IP03Text01 + " " + IP03Text02 + ControlChars.NewLine + ControlChars.NewLine + IP04Text01
        End If

    End Sub

    ''' <summary>
    ''' The dialog previews PrintDocument1, so BeginPrint and PrintPage run for the preview too.
    ''' Finally disposes the dialog even when an exception is passed to StandardChyba.
    ''' </summary>
    Public Sub TiskNahled()
        Dim NahledDialog As New PrintPreviewDialog

        Try
            NahledDialog.UseAntiAlias = True
            NahledDialog.Document = PrintDocument1
            NahledDialog.WindowState = FormWindowState.Maximized
            NahledDialog.ShowDialog()
        Catch
            StandardChyba()
        Finally
            NahledDialog.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints immediately with the current page settings and no dialog.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Prints only when the dialog returns OK. Cancel leaves tLandscape and the document untouched.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1

            Dim tmpBtn As DialogResult = PrintDialog1.ShowDialog()

            If tmpBtn = Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Captions use translation keys under the Language prefix, with Czech text as the fallback.
    ''' The lists offer 0-6 for the first digit, 0-8 for the second, and optional letters. Layout is
    ''' computed after the controls are filled, and the result is refreshed last.
    ''' </summary>
    Private Sub NahrajList()
        Dim fPrefix As String = Language + "/Prev_IP/"
        Dim gPrefix As String = Language + "/Global/"


        Me.InputBox1.Popis.Text = Translate(fPrefix + "IP01", "První číslo kódu IP")
        Me.InputBox2.Popis.Text = Translate(fPrefix + "IP02", "Druhé číslo kódu IP")
        Me.InputBox3.Popis.Text = Translate(fPrefix + "IP03", "První písmeno kódu IP (volitelné)")
        Me.InputBox4.Popis.Text = Translate(fPrefix + "IP04", "Druhé písmeno kódu IP (volitelné)")

        'Ukazka
        Me.TabPage1.Text = Translate(gPrefix + "Node016", "Stupeň krytí elektrických předmětů")

        'Group
        Me.GroupBox2.Text = Translate(gPrefix + "Group03", "Zadání")
        Me.GroupBox3.Text = Translate(gPrefix + "Group04", "Výsledek")

        ' The colon is appended after translation, so translated texts must not include it.
        IP01Text01 = Translate(fPrefix + "IP01Text01", "Před vniknutím cizích předmětů") + ":"
        IP01Text03 = Translate(fPrefix + "IP03Text01", "Před nebezpečným dotykem") + ":"
        IP02Text01 = Translate(fPrefix + "IP02Text01", "Před vniknutím vody") + ":"

        InputBox1.PopisVyber.Items.Add("0")
        InputBox1.PopisVyber.Items.Add("1")
        InputBox1.PopisVyber.Items.Add("2")
        InputBox1.PopisVyber.Items.Add("3")
        InputBox1.PopisVyber.Items.Add("4")
        InputBox1.PopisVyber.Items.Add("5")
        InputBox1.PopisVyber.Items.Add("6")

        InputBox2.PopisVyber.Items.Add("0")
        InputBox2.PopisVyber.Items.Add("1")
        InputBox2.PopisVyber.Items.Add("2")
        InputBox2.PopisVyber.Items.Add("3")
        InputBox2.PopisVyber.Items.Add("4")
        InputBox2.PopisVyber.Items.Add("5")
        InputBox2.PopisVyber.Items.Add("6")
        InputBox2.PopisVyber.Items.Add("7")
        InputBox2.PopisVyber.Items.Add("8")

        ' A blank first entry lets index 0 mean that no letter is chosen; the handler maps it to
        ' empty fields.
        InputBox3.PopisVyber.Items.Add("")
        InputBox3.PopisVyber.Items.Add("A")
        InputBox3.PopisVyber.Items.Add("B")
        InputBox3.PopisVyber.Items.Add("C")
        InputBox3.PopisVyber.Items.Add("D")

        InputBox4.PopisVyber.Items.Add("")
        InputBox4.PopisVyber.Items.Add("H")
        InputBox4.PopisVyber.Items.Add("M")
        InputBox4.PopisVyber.Items.Add("S")
        InputBox4.PopisVyber.Items.Add("W")


        InputBox1.PopisVyber.SelectedIndex = 0
        InputBox2.PopisVyber.SelectedIndex = 0
        InputBox3.PopisVyber.SelectedIndex = 0
        InputBox4.PopisVyber.SelectedIndex = 0

        'Dynamicky vypocet pozic a velikosti
        Me.GroupBox2.Height = Me.InputBox4.Top + Me.InputBox4.Height + 10
        Me.GroupBox3.Top = Me.GroupBox2.Top + Me.GroupBox2.Height + 5
        Me.GroupBox3.Height = Me.TextBox1.Top + Me.TextBox1.Height + 10

        Me.Panel2.Width = Me.InputBox1.Left + Me.InputBox1.Width - 30
        Me.Panel2.Height = Me.GroupBox3.Top + Me.GroupBox3.Height + 5

        Me.Refresh_Vysledek()

    End Sub

#Region "Ovladani"

    ''' <summary>
    ''' The icon and the Accept/Cancel buttons come from MDIEasyElectro, and the lists are loaded
    ''' before the form is shown.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Icon
        Me.ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(16)
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        'Nahrani seznamu
        Call NahrajList()

    End Sub

#End Region

    ''' <summary>
    ''' Runs once per print or preview job, before the first page. The margins come from tLeft,
    ''' tTop, tRight and tbottom, and the document is named after the product and the form title.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        Me.PrintDocument1.DocumentName = AppProductName + " - " + Label1.Text

        With Me.PrintDocument1

            With .DefaultPageSettings
                .Margins.Left = tLeft
                .Margins.Top = tTop
                .Margins.Right = tRight
                .Margins.Bottom = tbottom

                ' Portrait case. For a paper size of 827 x 1169 with 50 on every margin, pageWidth
                ' is 727, X2 is 80 and X3 is 697.
                pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

                X1 = .Margins.Left
                X2 = X1 + 30
                X3 = pageWidth - 30
            End With

            ' PaperSize reports portrait dimensions, so landscape swaps height and width. With the
            ' same paper and margins, pageWidth becomes 1069 and X3 becomes 1039.
            If PrintDocument1.DefaultPageSettings.Landscape Then
                With .DefaultPageSettings
                    pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                    pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                    X1 = .Margins.Left
                    X2 = X1 + 30
                    X3 = pageWidth - 30
                End With
            End If
        End With

        ' Resetting the counter makes the first PrintPage call restart the text offset p at 0.
        itm = 0

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Static n As Integer
        ' Static offset into TextBox1.Text of the first character not yet printed. It keeps its
        ' value between pages and between jobs, so it is cleared on the first page and when the
        ' text is finished.
        Static p As Integer
        If itm = 0 Then p = 0

        With e.MarginBounds

            n += 1

            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            'Nadpis
            e.Graphics.DrawString(Me.Label1.Text, tableFont, Brushes.Black, .Left + Me.ModulIcon.Width + 5, .Top + Me.ModulIcon.Height / 2 - tableFont.Height / 2)

            'Image
            Dim tRect As New Rectangle(.Left, .Top, Me.ModulIcon.Width, Me.ModulIcon.Height)
            e.Graphics.DrawImage(Me.ModulIcon.Image, tRect)

            'Line
            Dim tPen As New Pen(Color.Black, 3)
            ' The rule spans the full margin width, 5 px below the icon.
            e.Graphics.DrawLine(tPen, .Left, .Top + Me.ModulIcon.Height + 5, .Width + .Left, .Top + Me.ModulIcon.Height + 5)

            ' The body starts 30 px below the icon.
            Y = .Top + Me.ModulIcon.Height + 30

            'Vykresleni tabulky
            If TabControl1.SelectedTab.Name = "TabPage1" Then
                e.Graphics.DrawString(Me.GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                e.Graphics.DrawString(Me.Label2.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20

                e.Graphics.DrawString(Me.GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10


                Dim tHeight As Integer = CInt(pageHeight / itemFont.Height) 'Pocet mozny radek
                ' The box starts at X2 and Y, is X3 wide, and ends at the footer rule. For
                ' example, with Top 100, Height 900 and Y 250, its height is 722.
                Dim tRectPos As New RectangleF(X2, Y, X3, .Top + .Height - 28 - Y)

                Dim objWordWrapFormat As New StringFormat(StringFormatFlags.LineLimit)
                Dim numLinesFilled As Integer
                Dim numCharsFilled As Integer

                ' Mid is 1-based, so p + 1 starts just after the printed characters. LineLimit
                ' lays out only whole lines that fit inside a box X3 wide that ends above the footer rule.
                ' numCharsFilled counts the characters that fit in that box.
                e.Graphics.MeasureString(Mid(TextBox1.Text, p + 1), itemFont, tRectPos.Size, objWordWrapFormat, numCharsFilled, numLinesFilled)
                e.Graphics.DrawString(Mid(TextBox1.Text, p + 1), itemFont, Brushes.Black, tRectPos, objWordWrapFormat)
                objWordWrapFormat.Dispose()

                ' Example: for 1500 characters with 1200 fitting on the first page, p becomes 1200
                ' and another page follows, which draws Mid(text, 1201).
                p += numCharsFilled
                If p < TextBox1.Text.Length Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                    ' Clearing p lets the next print or preview start from the beginning of the
                    ' text.
                    p = 0
                End If
            End If

            'Cara
            tPen.Dispose()
            tPen = New Pen(Color.Black, 1)
            ' The footer rule sits 28 units above the bottom margin edge. The footer text is drawn
            ' 22 above that edge, just under the rule.
            e.Graphics.DrawLine(tPen, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)

            'Info
            Dim fSize As SizeF = e.Graphics.MeasureString(AppProductName + " " + AppVerze, itemFont, .Width)

            e.Graphics.DrawString(AppProductName + " " + AppVerze, itemFont, Brushes.Black, .Left, .Top + .Height - 22)

            fSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
            e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, .Width + .Left - fSize.Width, .Top + .Height - 22)

            'Cislo stranky
            itm += 1

            tPen.Dispose()

        End With

    End Sub

    ''' <summary>
    ''' The first digit sets both the solid-object (IP01Text02) and touch (IP01Text04) descriptions.
    ''' 0 gives "not protected" for both, and 6 reuses the touch text of 5. Any other text leaves
    ''' both fields as they were.
    ''' </summary>
    Private Sub InputBox1_SelectedVyber(ByVal sender As Object, ByVal ev As System.EventArgs) Handles InputBox1.SelectedVyber
        Dim fPrefix As String = Language + "/Prev_IP/"
        Select Case InputBox1.PopisVyber.Text
            Case "0"
                IP01Text02 = Translate(fPrefix + "IP010001", "nechráněno")
                IP01Text04 = Translate(fPrefix + "IP010001", "nechráněno")
            Case "1"
                IP01Text02 = Translate(fPrefix + "IP010101", "pevných těles o průměru 50 mm a větších")
                IP01Text04 = Translate(fPrefix + "IP010102", "hřbetem ruky")
            Case "2"
                IP01Text02 = Translate(fPrefix + "IP010201", "pevných těles o průměru 12,5 mm a větších")
                IP01Text04 = Translate(fPrefix + "IP010202", "prstem")
            Case "3"
                IP01Text02 = Translate(fPrefix + "IP010301", "pevných těles o průměru 2,5 mm a větších")
                IP01Text04 = Translate(fPrefix + "IP010302", "nástrojem")
            Case "4"
                IP01Text02 = Translate(fPrefix + "IP010401", "pevných těles o průměru 1 mm a větších")
                IP01Text04 = Translate(fPrefix + "IP010402", "drátem")
            Case "5"
                IP01Text02 = Translate(fPrefix + "IP010501", "chráněno před prachem")
                IP01Text04 = Translate(fPrefix + "IP010502", "jakoukoliv pomůckou")
            Case "6"
                IP01Text02 = Translate(fPrefix + "IP010601", "prachotěsné")
                IP01Text04 = Translate(fPrefix + "IP010502", "jakoukoliv pomůckou")
        End Select
        Me.Refresh_Vysledek()
    End Sub

    ''' <summary>
    ''' Digit 0 reuses key IP010001, so it shares the first digit's "not protected" translation.
    ''' </summary>
    Private Sub InputBox2_SelectedVyber(ByVal sender As Object, ByVal ev As System.EventArgs) Handles InputBox2.SelectedVyber
        Dim fPrefix As String = Language + "/Prev_IP/"
        Select Case InputBox2.PopisVyber.Text
            Case "0"
                IP02Text02 = Translate(fPrefix + "IP010001", "nechráněno")
            Case "1"
                IP02Text02 = Translate(fPrefix + "IP020101", "svisle kapající")
            Case "2"
                IP02Text02 = Translate(fPrefix + "IP020201", "kapající ve sklonu 15°")
            Case "3"
                IP02Text02 = Translate(fPrefix + "IP020301", "šikmo dopadající (déšť)")
            Case "4"
                IP02Text02 = Translate(fPrefix + "IP020401", "stříkající")
            Case "5"
                IP02Text02 = Translate(fPrefix + "IP020501", "tryskající")
            Case "6"
                IP02Text02 = Translate(fPrefix + "IP020601", "intenzivně tryskající")
            Case "7"
                IP02Text02 = Translate(fPrefix + "IP020701", "při dočasném ponoření")
            Case "8"
                IP02Text02 = Translate(fPrefix + "IP020801", "při trvalém ponoření")
        End Select
        Me.Refresh_Vysledek()
    End Sub

    ''' <summary>
    ''' The first Select sets the description; the second sets the heading for any non-blank text. A
    ''' blank choice clears both fields, which switches Refresh_Vysledek to the layout without this
    ''' block.
    ''' </summary>
    Private Sub InputBox3_SelectedVyber(ByVal sender As Object, ByVal ev As System.EventArgs) Handles InputBox3.SelectedVyber
        Dim fPrefix As String = Language + "/Prev_IP/"
        Select Case InputBox3.PopisVyber.Text
            Case String.Empty
                IP03Text02 = String.Empty
            Case "A"
                IP03Text02 = Translate(fPrefix + "IP030101", "hřbetem ruky - sonda dotyku je koule o průměru 50 mm")
            Case "B"
                IP03Text02 = Translate(fPrefix + "IP030201", "prstem - článkový zkušební prst o průměru 12 mm a délky 80 mm")
            Case "C"
                IP03Text02 = Translate(fPrefix + "IP030301", "nástrojem - sonda dotyku o průměru 2,5 mm a délky 100 mm")
            Case "D"
                IP03Text02 = Translate(fPrefix + "IP030401", "drátem - sonda dotyku o průměru 1 mm a délky 100 mm")
        End Select

        Select Case InputBox3.PopisVyber.Text
            Case String.Empty
                IP03Text01 = String.Empty
            Case Else
                IP03Text01 = Translate(fPrefix + "IP03Text01", "Před nebezpečným dotykem") + ":"
        End Select

        Me.Refresh_Vysledek()
    End Sub

    ''' <summary>
    ''' M and S append the same parenthesised example (key IP040202). W joins two translated
    ''' sentences with ". ". A blank choice clears the text.
    ''' </summary>
    Private Sub InputBox4_SelectedVyber(ByVal sender As Object, ByVal ev As System.EventArgs) Handles InputBox4.SelectedVyber
        Dim fPrefix As String = Language + "/Prev_IP/"
        Select Case InputBox4.PopisVyber.Text
            Case String.Empty
                IP04Text01 = String.Empty
            Case "H"
                IP04Text01 = Translate(fPrefix + "IP040101", "Zařízení vysokého napětí")
            Case "M"
                IP04Text01 = Translate(fPrefix + "IP040201", "Zkoušeny škodlivé účinky vniklé vody, jsou-li pohyblivé části zařízení v pohybu") + " (" + Translate(fPrefix + "IP040202", "například rotor točivého stroje") + ")"
            Case "S"
                IP04Text01 = Translate(fPrefix + "IP040301", "Zkoušeny škodlivé účinky vniklé vody, jsou-li pohyblivé části zařízení v klidu") + " (" + Translate(fPrefix + "IP040202", "například rotor točivého stroje") + ")"
            Case "W"
                IP04Text01 = Translate(fPrefix + "IP040401", "Vhodné pro použití za stanovených povětrnostních podmínek") + ". " + Translate(fPrefix + "IP040402", "Krytí je dosaženo dodatečnými ochrannými vlastnostmi nebo metodami")
        End Select
        Me.Refresh_Vysledek()
    End Sub

End Class
