' Builds a one-page printout of the form for whichever tab is selected, saves the chosen tab, and
' adds measuring ranges on the first tab. The print handler moves down the page with the running
' position Y, using X1 for headings and X2 for indented content. It reads ListView1 or ListView101
' item counts to pick a wiring picture, and reads the Visible flags of the result boxes to decide
' which lines to print. Pridat1_Click is what grows ListView1 and reveals those result boxes, so
' the printed page follows the ranges entered so far. PomocStara1 carries the last accepted range
' value between clicks.
Imports System.Drawing.Printing


Partial Public Class Zapojeni_Rozsahy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counter that goes up by one on every PrintPage call.
    ''' </summary>
    Private bc As Integer

#Region "Print"
    ''' <summary>
    ''' Draws the whole page in one pass: a header with icon and title, a thick rule, the body for
    ''' the selected tab, then a footer. HasMorePages is set to False at the end, so the job is
    ''' always one page and nothing past the bottom margin continues onto a second page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Key prefixes for Translate, which takes a key and the Czech text to use as the fallback.
        Dim LanguageP As String = Language & "/Zapojeni_Rozsahy/"
        Dim LanguageG As String = Language & "/Global/"

        ' Every position below is measured from the margin rectangle, not from the paper edge.
        Dim mars As Rectangle = e.MarginBounds
        bc = bc + 1

        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        'Hlavicka
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' The title sits 5 px right of the icon and is centred on it vertically: top +
            ' iconHeight/2 - fontHeight/2. For example, a 48 px icon and a 16 px font give top +
            ' 24 - 8 = top + 16.
            e.Graphics.DrawString(Translate(LanguageG & "Node044", "Rozsahy měřících přístrojů") & " - " & Translate(LanguageP & "Amper", "Ampérmetr"), tableFont, Brushes.Black, mars.Left + ModulIcon.Width + 5, mars.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        Else
            e.Graphics.DrawString(Translate(LanguageG & "Node044", "Rozsahy měřících přístrojů") & " - " & Translate(LanguageP & "Volt", "Voltmetr"), tableFont, Brushes.Black, mars.Left + ModulIcon.Width + 5, mars.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        End If

        Dim ImgRect As New Rectangle(mars.Left, mars.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, ImgRect)

        Dim pen As New Pen(Color.Black, 3)
        ' The 3 px rule runs 5 px below the icon, across the full margin width.
        e.Graphics.DrawLine(pen, mars.Left, mars.Top + ModulIcon.Height + 5, mars.Width + mars.Left, mars.Top + ModulIcon.Height + 5)
        pen.Dispose()

        ' The body starts 30 px below the icon. Each later block moves Y down by a line height
        ' plus a gap.
        Y = mars.Top + ModulIcon.Height + 30

        'Tab control
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' After a heading, Y moves by itemFont.Height plus 10, not by headerFont.Height.
            e.Graphics.DrawString(GroupBox1.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + itemFont.Height + 10

            ' The checked radio button chooses the picture family: PictureBox1_n when RadioButton1
            ' is checked, otherwise PictureBox2_n.
            If RadioButton1.Checked = True Then
                e.Graphics.DrawString(RadioButton1.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height + 20

                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
                Y = Y + itemFont.Height + 10

                ' The picture matches the number of ranges: counts 0 to 4 select _0 to _4, and any
                ' other count selects _5. Pridat1_Click stops at five items, so in practice that
                ' branch is five. For example, three ranges print PictureBox1_3 at that control's
                ' own on-screen size, and Y then drops by its height plus 15.
                If ListView1.Items.Count = 0 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox1_0.Width, PictureBox1_0.Height)
                    e.Graphics.DrawImage(PictureBox1_0.Image, ImgRect1)
                    Y = Y + PictureBox1_0.Height + 15
                ElseIf ListView1.Items.Count = 1 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox1_1.Width, PictureBox1_1.Height)
                    e.Graphics.DrawImage(PictureBox1_1.Image, ImgRect1)
                    Y = Y + PictureBox1_1.Height + 15
                ElseIf ListView1.Items.Count = 2 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox1_2.Width, PictureBox1_2.Height)
                    e.Graphics.DrawImage(PictureBox1_2.Image, ImgRect1)
                    Y = Y + PictureBox1_2.Height + 15
                ElseIf ListView1.Items.Count = 3 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox1_3.Width, PictureBox1_3.Height)
                    e.Graphics.DrawImage(PictureBox1_3.Image, ImgRect1)
                    Y = Y + PictureBox1_3.Height + 15
                ElseIf ListView1.Items.Count = 4 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox1_4.Width, PictureBox1_4.Height)
                    e.Graphics.DrawImage(PictureBox1_4.Image, ImgRect1)
                    Y = Y + PictureBox1_4.Height + 15
                Else
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox1_5.Width, PictureBox1_5.Height)
                    e.Graphics.DrawImage(PictureBox1_5.Image, ImgRect1)
                    Y = Y + PictureBox1_5.Height + 15
                End If
            Else
                ' Same layout as the first branch, but with RadioButton2's text and the
                ' PictureBox2_n images.
                e.Graphics.DrawString(RadioButton2.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height + 20

                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
                Y = Y + itemFont.Height + 10

                If ListView1.Items.Count = 0 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox2_0.Width, PictureBox2_0.Height)
                    e.Graphics.DrawImage(PictureBox2_0.Image, ImgRect1)
                    Y = Y + PictureBox2_0.Height + 15
                ElseIf ListView1.Items.Count = 1 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox2_1.Width, PictureBox2_1.Height)
                    e.Graphics.DrawImage(PictureBox2_1.Image, ImgRect1)
                    Y = Y + PictureBox2_1.Height + 15
                ElseIf ListView1.Items.Count = 2 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox2_2.Width, PictureBox2_2.Height)
                    e.Graphics.DrawImage(PictureBox2_2.Image, ImgRect1)
                    Y = Y + PictureBox2_2.Height + 15
                ElseIf ListView1.Items.Count = 3 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox2_3.Width, PictureBox2_3.Height)
                    e.Graphics.DrawImage(PictureBox2_3.Image, ImgRect1)
                    Y = Y + PictureBox2_3.Height + 15
                ElseIf ListView1.Items.Count = 4 Then
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox2_4.Width, PictureBox2_4.Height)
                    e.Graphics.DrawImage(PictureBox2_4.Image, ImgRect1)
                    Y = Y + PictureBox2_4.Height + 15
                Else
                    Dim ImgRect1 As New Rectangle(X2, Y, PictureBox2_5.Width, PictureBox2_5.Height)
                    e.Graphics.DrawImage(PictureBox2_5.Image, ImgRect1)
                    Y = Y + PictureBox2_5.Height + 15
                End If
            End If

            ' Input lines use the form "label:   value unit" and take one itemFont line each, with
            ' no extra gap.
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height

            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height

            ' The range list goes on the same line as this label. The label is measured, and the
            ' first item starts 7 px after it.
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   ", itemFont, Brushes.Black, X2, Y)
            Dim NameLenght As New SizeF
            NameLenght = e.Graphics.MeasureString(InputBox3.Popis.Text & ":   ", itemFont, mars.Width)
            ' The measured width is a Single. Adding it to X2 and storing the result in an Integer
            ' rounds the position to whole pixels.
            Dim XText As Integer = X2 + NameLenght.Width + 7
            ' Every item but the last gets ", " after it. The next x comes from the width of the
            ' item text alone, without the comma, plus 5 px. For example, XText 200 and an item 40
            ' px wide put the next item at 245.
            For i = 0 To ListView1.Items.Count - 1
                If i < ListView1.Items.Count - 1 Then
                    e.Graphics.DrawString(ListView1.Items(i).Text & ", ", itemFont, Brushes.Black, XText, Y)
                Else
                    e.Graphics.DrawString(ListView1.Items(i).Text, itemFont, Brushes.Black, XText, Y)
                End If
                NameLenght = e.Graphics.MeasureString(ListView1.Items(i).Text, itemFont, mars.Width)
                XText = XText + NameLenght.Width + 5
            Next
            ' Moves Y past the range line and leaves a 20 px gap before the results heading.
            Y = Y + itemFont.Height + 20

            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + itemFont.Height + 10

            ' Result lines print in pairs, only for the boxes Pridat1_Click has made visible: 4/5
            ' for one range, 6/7 for two, and so on. The first pair prints at the current Y. Each
            ' later pair first moves Y down one line, so the pairs stack without gaps.
            If InputBox4.Visible = True Then
                e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox5.Popis.Text & ":   " & InputBox5.Vysledek.Text & " " & InputBox5.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox6.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox6.Popis.Text & ":   " & InputBox6.Vysledek.Text & " " & InputBox6.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox7.Popis.Text & ":   " & InputBox7.Vysledek.Text & " " & InputBox7.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox8.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox8.Popis.Text & ":   " & InputBox8.Vysledek.Text & " " & InputBox8.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox9.Popis.Text & ":   " & InputBox9.Vysledek.Text & " " & InputBox9.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox10.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox10.Popis.Text & ":   " & InputBox10.Vysledek.Text & " " & InputBox10.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox11.Popis.Text & ":   " & InputBox11.Vysledek.Text & " " & InputBox11.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox12.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox12.Popis.Text & ":   " & InputBox12.Vysledek.Text & " " & InputBox12.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox13.Popis.Text & ":   " & InputBox13.Vysledek.Text & " " & InputBox13.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

        Else

            ' The second tab uses the same layout with the 101-series controls. It has no
            ' radio-button line, so the heading is followed directly by the picture for
            ' ListView101's count.
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + itemFont.Height + 10

            ' Counts 0 to 4 pick PictureBox101_0 to _4; any other count falls to _5.
            If ListView101.Items.Count = 0 Then
                Dim ImgRect1 As New Rectangle(X2, Y, PictureBox101_0.Width, PictureBox101_0.Height)
                e.Graphics.DrawImage(PictureBox101_0.Image, ImgRect1)
                Y = Y + PictureBox101_0.Height + 15
            ElseIf ListView101.Items.Count = 1 Then
                Dim ImgRect1 As New Rectangle(X2, Y, PictureBox101_1.Width, PictureBox101_1.Height)
                e.Graphics.DrawImage(PictureBox101_1.Image, ImgRect1)
                Y = Y + PictureBox101_1.Height + 15
            ElseIf ListView101.Items.Count = 2 Then
                Dim ImgRect1 As New Rectangle(X2, Y, PictureBox101_2.Width, PictureBox101_2.Height)
                e.Graphics.DrawImage(PictureBox101_2.Image, ImgRect1)
                Y = Y + PictureBox101_2.Height + 15
            ElseIf ListView101.Items.Count = 3 Then
                Dim ImgRect1 As New Rectangle(X2, Y, PictureBox101_3.Width, PictureBox101_3.Height)
                e.Graphics.DrawImage(PictureBox101_3.Image, ImgRect1)
                Y = Y + PictureBox101_3.Height + 15
            ElseIf ListView101.Items.Count = 4 Then
                Dim ImgRect1 As New Rectangle(X2, Y, PictureBox101_4.Width, PictureBox101_4.Height)
                e.Graphics.DrawImage(PictureBox101_4.Image, ImgRect1)
                Y = Y + PictureBox101_4.Height + 15
            Else
                Dim ImgRect1 As New Rectangle(X2, Y, PictureBox101_5.Width, PictureBox101_5.Height)
                e.Graphics.DrawImage(PictureBox101_5.Image, ImgRect1)
                Y = Y + PictureBox101_5.Height + 15
            End If

            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & InputBox101.TextBox.Text & " " & InputBox101.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height

            e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.TextBox.Text & " " & InputBox102.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y = Y + itemFont.Height

            ' Same measured, comma-separated range line as on the first tab, built from
            ' ListView101.
            e.Graphics.DrawString(InputBox103.Popis.Text & ":   ", itemFont, Brushes.Black, X2, Y)
            Dim NameLenght1 As New SizeF
            NameLenght1 = e.Graphics.MeasureString(InputBox103.Popis.Text & ":   ", itemFont, mars.Width)
            Dim XText1 As Integer = X2 + NameLenght1.Width + 7
            For j = 0 To ListView101.Items.Count - 1
                If j < ListView101.Items.Count - 1 Then
                    e.Graphics.DrawString(ListView101.Items(j).Text & ", ", itemFont, Brushes.Black, XText1, Y)
                Else
                    e.Graphics.DrawString(ListView101.Items(j).Text, itemFont, Brushes.Black, XText1, Y)
                End If
                NameLenght1 = e.Graphics.MeasureString(ListView101.Items(j).Text, itemFont, mars.Width)
                XText1 = XText1 + NameLenght1.Width + 5
            Next
            Y = Y + itemFont.Height + 20

            e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + itemFont.Height + 10

            ' The same visibility-driven result pairs, using boxes 104 to 113.
            If InputBox104.Visible = True Then
                e.Graphics.DrawString(InputBox104.Popis.Text & ":   " & InputBox104.Vysledek.Text & " " & InputBox104.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox105.Popis.Text & ":   " & InputBox105.Vysledek.Text & " " & InputBox105.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox106.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox106.Popis.Text & ":   " & InputBox106.Vysledek.Text & " " & InputBox106.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox107.Popis.Text & ":   " & InputBox107.Vysledek.Text & " " & InputBox107.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox108.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox108.Popis.Text & ":   " & InputBox108.Vysledek.Text & " " & InputBox108.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox109.Popis.Text & ":   " & InputBox109.Vysledek.Text & " " & InputBox109.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox110.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox110.Popis.Text & ":   " & InputBox110.Vysledek.Text & " " & InputBox110.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox111.Popis.Text & ":   " & InputBox111.Vysledek.Text & " " & InputBox111.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

            If InputBox112.Visible = True Then
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox112.Popis.Text & ":   " & InputBox112.Vysledek.Text & " " & InputBox112.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
                e.Graphics.DrawString(InputBox113.Popis.Text & ":   " & InputBox113.Vysledek.Text & " " & InputBox113.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If

        End If

        'Paticka
        Dim pen1 As New Pen(Color.Black, 1)
        ' The footer rule is 28 px above the bottom margin, and the footer text is drawn 22 px
        ' above it, so the text starts 6 px below the rule.
        e.Graphics.DrawLine(pen1, mars.Left, mars.Top + mars.Height - 28, mars.Width + mars.Left, mars.Top + mars.Height - 28)
        pen1.Dispose()

        Dim StrSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, mars.Width)
        ' Product name and version are left-aligned at the margin.
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, mars.Left, mars.Top + mars.Height - 22)

        StrSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, mars.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, mars.Width + mars.Left - StrSize.Width, mars.Top + mars.Height - 22)

        ' itm also goes up once per printed page.
        itm = itm + 1
        e.HasMorePages = False
    End Sub
#End Region

    'Panel Tab Control 
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        ' The selected tab index is stored as text under Setting\Zapojeni_Rozsahy.
        SaveSetting("Setting\Zapojeni_Rozsahy", "TabPage", e.TabPageIndex.ToString)
        ' Sets the form's Enter key to the Add button of the tab now shown: Pridat1 for index 0
        ' and Pridat101 for any other index.
        If e.TabPageIndex = 0 Then
            Me.AcceptButton = Pridat1
        Else
            Me.AcceptButton = Pridat101
        End If
    End Sub

    'Pridat1 Click
    Private Sub Pridat1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pridat1.Click
        ' This local Language hides the module-level name, so Module1.Language is qualified
        ' explicitly.
        Dim Language As String = Module1.Language & "/Global/"
        Dim LanguageP As String = Module1.Language & "/Zapojeni_Rozsahy/"

        Dim Hodnota As Double
        ' At most five ranges are allowed. A click with five items already in the list does
        ' nothing and shows no message.
        If ListView1.Items.Count = 5 Then Exit Sub

        ' Adding is refused silently while InputBox3 shows a validation error or its text is
        ' empty, so CDbl below only sees text that passed those checks.
        If InputBox3.ErrorProvider.GetError(InputBox3.TextBox) <> "" Then Exit Sub
        'Kontrola vyplneni
        If InputBox3.TextBox.Text = String.Empty Then Exit Sub

        'Kontrol aby hodnota byla vetsi nez jiz pridana
        Select Case InputBox3.JednotkaCombo.SelectedIndex
            ' The value is converted to one common unit by the unit combo's index: index 0 divides
            ' by 1000, index 1 keeps the value, index 2 multiplies by 1000. For example, "250" at
            ' index 0 gives 0.25, and "2" at index 2 gives 2000. Any other index leaves Hodnota at
            ' 0.
            Case 0
                Hodnota = CDbl(InputBox3.TextBox.Text) / 1000
            Case 1
                Hodnota = CDbl(InputBox3.TextBox.Text)
            Case 2
                Hodnota = CDbl(InputBox3.TextBox.Text) * 1000
        End Select

        ' Ranges must strictly increase in the common unit, compared against PomocStara1. For
        ' example, after 250 at index 0 (0.25), entering 0.2 at index 1 is rejected because 0.2 <=
        ' 0.25. The message quotes the last list item's display text.
        If Hodnota <= PomocStara1 Then
            MessageBox.Show(Translate(LanguageP & "Err01", "Hodnota nového rozsahu musí být větší než") & " " & ListView1.Items(ListView1.Items.Count - 1).Text & ".", Translate(Language & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Zmena kurzoru
        Me.Cursor = Cursors.WaitCursor

        'Pridani rozsahu
        ListView1.Items.Add(InputBox3.TextBox.Text & " " & InputBox3.JednotkaCombo.Text, 0)

        'Zvyseni rozmeru panelu
        Select Case ListView1.Items.Count - 1
            Case 0
                InputBox4.Visible = True
                InputBox5.Visible = True
                GroupBox3.Height = InputBox5.Top + InputBox5.Height + 10
                ' GroupBox3 is shown only when the first range is added. Later cases only grow it.
                GroupBox3.Visible = True
            Case 1
                InputBox6.Visible = True
                InputBox7.Visible = True
                GroupBox3.Height = InputBox7.Top + InputBox7.Height + 10
            Case 2
                InputBox8.Visible = True
                InputBox9.Visible = True
                GroupBox3.Height = InputBox9.Top + InputBox9.Height + 10
            Case 3
                InputBox10.Visible = True
                InputBox11.Visible = True
                GroupBox3.Height = InputBox11.Top + InputBox11.Height + 10
            Case 4
                InputBox12.Visible = True
                InputBox13.Visible = True
                GroupBox3.Height = InputBox13.Top + InputBox13.Height + 10
        End Select
        ' Panel2 is resized to end 5 px below GroupBox3, so it always fits the revealed pairs.
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

        'Vymazání textboxu
        InputBox3.TextBox.Text = String.Empty
        'Nova hodnota do pomocne stare
        PomocStara1 = Hodnota
        'Vymazani udaju z vysledku 
        InputBox4.Vysledek.Text = String.Empty
        ' All ten result fields are blanked, visible or not, so no value from before this range
        ' stays on screen or on a later printout.
        InputBox5.Vysledek.Text = String.Empty
        InputBox6.Vysledek.Text = String.Empty
        InputBox7.Vysledek.Text = String.Empty
        InputBox8.Vysledek.Text = String.Empty
        InputBox9.Vysledek.Text = String.Empty
        InputBox10.Vysledek.Text = String.Empty
        InputBox11.Vysledek.Text = String.Empty
        InputBox12.Vysledek.Text = String.Empty
        InputBox13.Vysledek.Text = String.Empty

        ' ShowPicture is called once the list, the visibility flags and the sizes match the new
        ' item count.
        ShowPicture()

        Me.Cursor = Cursors.Default
        ' Puts focus back in the range textbox so the next range can be typed straight away.
        InputBox3.TextBox.Focus()
    End Sub

End Class
