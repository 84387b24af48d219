' Sets up, restores and prints a two-tab calculator form: the first tab solves for one of U1, U2,
' R1 or R2, and the second tab adds Iz. On load, NahrajList assigns the translated captions and
' then sizes and places the group boxes, radio buttons, picture and panel from the measured
' controls. The load handler then sets up the input and result boxes, restores the saved tab and
' checked radio buttons from settings, and calls RadioSet. Printing goes through PrintDocument1:
' BeginPrint fills the shared page fields X1, X2, pageWidth, pageHeight and itm, and PrintPage
' draws one page for the selected tab.
Imports System.Drawing.Printing
Partial Public Class Zapojeni_Delice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Incremented once on every PrintPage call.
    ''' </summary>
    Private ay As Integer
    ''' <summary>
    ''' Shows PrintDocument1 in a maximized preview window. Any exception goes to StandardChyba, and
    ''' the dialog is disposed in Finally whether or not showing it failed.
    ''' </summary>
    Sub TiskNahled()
        Dim preview As New PrintPreviewDialog
        Try
            preview.UseAntiAlias = True
            preview.Document = PrintDocument1
            preview.WindowState = FormWindowState.Maximized
            preview.ShowDialog()
        Catch
            StandardChyba()
        Finally
            preview.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Sends PrintDocument1 straight to the printer with its current settings and no dialog; a
    ''' failure is passed to StandardChyba.
    ''' </summary>
    Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a printer and settings before printing. Cancelling the dialog prints
    ''' nothing and leaves tLandscape unchanged.
    ''' </summary>
    Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = DialogResult.OK) Then
                ' The landscape flag is read after the dialog has closed, so tLandscape takes the
                ' orientation the user just chose.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape()
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Assigns every caption first and then computes the layout. The width, height and position
    ''' values below are read after the texts above have been set.
    ''' </summary>
    Private Sub NahrajList()
        Dim node As String = Language + "/Zapojeni_Delice/"
        Dim grp As String = Language + "/Global/"
        Dim veli As String = Language + "/Veliciny_RLC/"
        'first page
        'zakladni nastaveni
        TabPage1.Text = Translate(node & "TabPage01", "Dělič nezatížený")
        RadioButton1.Text = Translate(node & "Radio01", "Vstupní napětí") & " [ U1 ]"
        RadioButton2.Text = Translate(node & "Radio02", "Výstupní napětí") & " [ U2 ]"
        RadioButton3.Text = Translate(veli & "Item01", "Odpor rezistoru") & " [ R1 ]"
        RadioButton4.Text = Translate(veli & "Item01", "Odpor rezistoru") & " [ R2 ]"
        GroupBox1.Text = Translate(grp & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate(grp & "Group03", "Zadání")
        GroupBox3.Text = Translate(grp & "Group04", "Výsledek")
        ' Result fields start empty so that no stale value shows after the captions are reloaded.
        InputBox4.Vysledek.Text = String.Empty
        'vystup
        InputBox5.Popis.Text = Translate(node & "PowerR", "Zatížení rezistoru") & " [ R1 ]"
        InputBox5.Vysledek.Text = String.Empty
        InputBox6.Popis.Text = Translate(node & "PowerR", "Zatížení rezistoru") & " [ R2 ]"
        InputBox6.Vysledek.Text = String.Empty
        'second page
        'zakladni nastaveni
        TabPage2.Text = Translate(node & "TabPage02", "Dělič zatížený")
        RadioButton101.Text = Translate(node & "Radio01", "Vstupní napětí") & " [ U1 ]"
        RadioButton102.Text = Translate(node & "Radio02", "Výstupní napětí") & " [ U2 ]"
        RadioButton103.Text = Translate(veli & "Item01", "Odpor rezistoru") & " [ R1 ]"
        RadioButton104.Text = Translate(veli & "Item01", "Odpor rezistoru") & " [ R2 ]"
        RadioButton105.Text = Translate(node & "Radio105", "Výstupní proud") & " [ Iz ]"
        GroupBox101.Text = Translate(grp & "Group02", "Neznámá hodnota")
        GroupBox102.Text = Translate(grp & "Group03", "Zadání")
        GroupBox103.Text = Translate(grp & "Group04", "Výsledek")
        InputBox105.Vysledek.Text = String.Empty
        InputBox106.Popis.Text = Translate(node & "PowerR", "Zatížení rezistoru") & " [ R1 ]"
        InputBox106.Vysledek.Text = String.Empty
        InputBox107.Popis.Text = Translate(node & "PowerR", "Zatížení rezistoru") & " [ R2 ]"
        InputBox107.Vysledek.Text = String.Empty
        'first page
        If RadioButton1.Width >= RadioButton2.Width Then
            RadioButton3.Left = RadioButton1.Left + RadioButton1.Width + 30
            RadioButton4.Left = RadioButton3.Left
        Else
            RadioButton3.Left = RadioButton2.Left + RadioButton2.Width + 30
            RadioButton4.Left = RadioButton3.Left
        End If
        ' The box ends 10 px below the bottom of RadioButton2, so RadioButton2 must stay the
        ' lowest control in GroupBox1.
        GroupBox1.Height = RadioButton2.Top + RadioButton2.Height + 10

        GroupBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        ' Stacks the boxes downward with 5 px gaps: input box below the unknown-value box, result
        ' box below the input box. Each box's height reaches 10 px past its last control.
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = (InputBox3.Top + InputBox3.Height + 10)
        GroupBox2.Width = InputBox1.Left + InputBox1.Width + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox6.Top + InputBox6.Height + 10
        ' A picture taller than the input box is centred over the input and result boxes together,
        ' plus 5 px. With GroupBox2.Height 100, a picture 200 high and GroupBox3.Height 120, the
        ' top is GroupBox2.Top + 5 - 50 + 2.5 + 60 = GroupBox2.Top + 17.5.
        If PictureBox1.Height > GroupBox2.Height Then
            PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1.Height) / 2 + 2.5 + (GroupBox3.Height / 2))
            GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            ' When the picture is tall, the result box keeps the input box's width and is not
            ' anchored right, so it does not stretch under the picture.
            GroupBox3.Width = GroupBox2.Width
        Else
            ' A picture no taller than the input box is centred on that box alone. For example,
            ' height 120 against a picture of 80 puts it 5 + 20 = 25 px below the box top.
            PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1.Height) / 2)
            GroupBox3.Width = GroupBox1.Width
            ' In this case the result box takes the full width of GroupBox1 and stretches with the
            ' form through the right anchor.
            GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        End If
        ' The panel is sized to enclose the picture and the result box with a 5 px margin.
        Panel2.Width = PictureBox1.Left + PictureBox1.Width + 5
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
        'second page
        If RadioButton101.Width >= RadioButton102.Width Then
            If RadioButton101.Width >= RadioButton103.Width Then
                RadioButton104.Left = RadioButton101.Left + RadioButton101.Width + 30
                RadioButton105.Left = RadioButton104.Left
            Else
                RadioButton104.Left = RadioButton103.Left + RadioButton103.Width + 30
                RadioButton105.Left = RadioButton104.Left
            End If
        Else
            If RadioButton102.Width >= RadioButton103.Width Then
                RadioButton104.Left = RadioButton102.Left + RadioButton102.Width + 30
                RadioButton105.Left = RadioButton104.Left
            Else
                RadioButton104.Left = RadioButton103.Left + RadioButton103.Width + 30
                RadioButton105.Left = RadioButton104.Left
            End If
        End If
        ' On this page RadioButton103 is taken as the lowest button in the first column and sets
        ' the box height.
        GroupBox101.Height = RadioButton103.Top + RadioButton103.Height + 10

        GroupBox102.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox102.Top = GroupBox101.Top + GroupBox101.Height + 5
        GroupBox102.Height = (InputBox104.Top + InputBox104.Height + 10)
        GroupBox102.Width = InputBox101.Left + InputBox101.Width + 10
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
        GroupBox103.Height = InputBox107.Top + InputBox107.Height + 10
        ' A taller picture on the second page is top-aligned 5 px below the input box. A shorter
        ' one is centred on the input box, as on the first page.
        If PictureBox101.Height > GroupBox102.Height Then
            PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, GroupBox102.Top + 5)
            GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            GroupBox103.Width = GroupBox102.Width
        Else
            PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, GroupBox102.Top + 5 + (GroupBox102.Height - PictureBox101.Height) / 2)
            GroupBox103.Width = GroupBox101.Width
            GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        End If
        Panel102.Width = PictureBox101.Left + PictureBox101.Width + 5
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
    End Sub

    ''' <summary>
    ''' The order matters: captions and layout come first, then the boxes are configured, then the
    ''' saved selections are restored, and RadioSet runs last with one radio button on each page
    ''' already checked.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enter and Esc on this form click the calculate and close buttons that belong to
        ' MDIEasyElectro.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(41)
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls
        NahrajList()
        '€-------------------------------------------------€
        '€             LOAD SAVE DATA                      €
        '€-------------------------------------------------€
        'first page
        'input1
        InputBox1.Popis.Visible = True
        InputBox1.TextBox.Visible = True
        ' The input voltage shows a fixed "V" label instead of a unit combo. The other input boxes
        ' keep their combos, which PrintPage reads as JednotkaCombo.Text.
        InputBox1.JednotkaCombo.Visible = False
        InputBox1.Jednotka.Visible = True
        InputBox1.Jednotka.Text = "V"
        'input 2
        InputBox2.Popis.Visible = True
        InputBox2.TextBox.Visible = True
        'input 3
        InputBox3.Popis.Visible = True
        InputBox3.TextBox.Visible = True
        'vystup1
        InputBox4.Popis.Visible = True
        InputBox4.Vysledek.Visible = True
        InputBox4.Jednotka.Visible = True
        'vystup2
        InputBox5.Popis.Visible = True
        InputBox5.Vysledek.Visible = True
        InputBox5.Jednotka.Visible = True
        InputBox5.Jednotka.Text = "W"
        'vystup3
        InputBox6.Popis.Visible = True
        InputBox6.Vysledek.Visible = True
        InputBox6.Jednotka.Visible = True
        InputBox6.Jednotka.Text = "W"
        'second page
        'input1
        InputBox101.Popis.Visible = True
        InputBox101.TextBox.Visible = True
        InputBox101.JednotkaCombo.Visible = False
        InputBox101.Jednotka.Visible = True
        InputBox101.Jednotka.Text = "V"
        'input 2
        InputBox102.Popis.Visible = True
        InputBox102.TextBox.Visible = True
        'input 3
        InputBox103.Popis.Visible = True
        InputBox103.TextBox.Visible = True
        'input 4
        InputBox104.Popis.Visible = True
        InputBox104.TextBox.Visible = True
        'vystup5
        InputBox105.Popis.Visible = True
        InputBox105.Vysledek.Visible = True
        InputBox105.Jednotka.Visible = True
        'vystup6
        InputBox106.Popis.Visible = True
        InputBox106.Vysledek.Visible = True
        InputBox106.Jednotka.Visible = True
        InputBox106.Jednotka.Text = "W"
        'vystup7
        InputBox107.Popis.Visible = True
        InputBox107.Vysledek.Visible = True
        InputBox107.Jednotka.Visible = True
        InputBox107.Jednotka.Text = "W"
        ' Only a stored "0" selects the first tab. Any other value, including an empty or missing
        ' setting, opens the second tab.
        If ReadSetting("Setting\Zapojeni_Delice", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If
        Dim tAction As String = ReadSetting("Setting\Zapojeni_Delice", "Action")
        Dim tAction2 As String = ReadSetting("Setting\Zapojeni_Delice", "Action2")
        ' Unknown stored values fall through to the last radio button of each page: RadioButton4
        ' here, RadioButton105 below. Checking a button raises its CheckedChanged handler and so
        ' calls RadioChanged.
        If tAction = "1" Then
            RadioButton1.Checked = True
        ElseIf tAction = "2" Then
            RadioButton2.Checked = True
        ElseIf tAction = "3" Then
            RadioButton3.Checked = True
        Else
            RadioButton4.Checked = True
        End If
        If tAction2 = "1" Then
            RadioButton101.Checked = True
        ElseIf tAction2 = "2" Then
            RadioButton102.Checked = True
        ElseIf tAction2 = "3" Then
            RadioButton103.Checked = True
        ElseIf tAction2 = "4" Then
            RadioButton104.Checked = True
        Else
            RadioButton105.Checked = True
        End If
        RadioSet()
    End Sub
    ''' <summary>
    ''' Runs once per print job before any page is drawn. It sets the margins from tLeft, tTop,
    ''' tRight and tbottom and derives the printable area. X1 is the left margin, and X2 indents
    ''' item lines by 30.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Nastaveni
        PrintDocument1.DocumentName = Module1.AppProductName & " - " & Label1.Text
        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom
            pageWidth = .PaperSize.Width - .Margins.Left _
            - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top _
            - .Margins.Bottom
            X1 = .Margins.Left
            X2 = X1 + 30
        End With

        'Pokud je Zvolena Landscape
        If PrintDocument1.DefaultPageSettings.Landscape() Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left _
                - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top _
                - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If

        ' The page counter is reset here and incremented at the end of each PrintPage.
        itm = 0
    End Sub
    ''' <summary>
    ''' Draws the header with the icon, a title and a 3 px rule, then the data of the selected tab
    ''' only, then a footer. The shared Y field advances line by line: headers by itemFont.Height +
    ''' 10, items by itemFont.Height, sections by a further 20.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim grp As String = Language + "/Global/"
        Dim r As Rectangle = e.MarginBounds
        ay = ay + 1
        e.Graphics.TextRenderingHint = _
            System.Drawing.Text.TextRenderingHint.AntiAlias
        ' The title is vertically centred on the icon. With an icon 32 high and a font 16 high, it
        ' is drawn at r.Top + 16 − 8 = r.Top + 8.
        e.Graphics.DrawString(Translate(grp + "Node040", "Děliče napětí") & " - " & TabControl1.SelectedTab.Text, tableFont, Brushes.Black, r.Left + ModulIcon.Width + 5, _
            r.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))
        Dim imageRect As New Rectangle(r.Left, r.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, imageRect)
        Dim myPen As New Pen(Drawing.Color.Black, 3)
        e.Graphics.DrawLine(myPen, r.Left, r.Top + ModulIcon.Height + 5, r.Width + r.Left, r.Top + ModulIcon.Height + 5)
        myPen.Dispose()

        Y = r.Top + ModulIcon.Height + 30

        ' The page is chosen by the tab's Name, so renaming TabPage1 would make every printout use
        ' the second page's layout.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            'vystup1 
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y) ' A1
            Y = Y + itemFont.Height + 10
            Dim imageRect1 As New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
            e.Graphics.DrawImage(PictureBox1.Image, imageRect1)
            Y = Y + PictureBox1.Height + 15
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Y = Y + itemFont.Height
            ' When U1 or U2 is the unknown, the second input's unit is taken from its combo;
            ' otherwise it comes from the fixed unit label.
            If RadioButton1.Checked = True Or RadioButton2.Checked = True Then
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Else
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2 
            End If
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.TextBox.Text & " " & InputBox3.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) ' A2 
            Y = Y + itemFont.Height + 20
            'vystup2 
            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y) ' A1
            Y = Y + itemFont.Height + 10
            e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox5.Popis.Text & ":   " & InputBox5.Vysledek.Text & " " & InputBox5.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox6.Popis.Text & ":   " & InputBox6.Vysledek.Text & " " & InputBox6.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
        Else
            'vystup3 
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y) ' A1
            Y = Y + itemFont.Height + 10
            Dim imageRect2 As New Rectangle(X2, Y, PictureBox101.Width, PictureBox101.Height)
            e.Graphics.DrawImage(PictureBox101.Image, imageRect2)
            Y = Y + PictureBox101.Height + 15
            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & InputBox101.TextBox.Text & " " & InputBox101.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Y = Y + itemFont.Height
            If RadioButton101.Checked = True Or RadioButton102.Checked = True Then
                e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.TextBox.Text & " " & InputBox102.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Else
                e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.TextBox.Text & " " & InputBox102.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2 
            End If
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox103.Popis.Text & ":   " & InputBox103.TextBox.Text & " " & InputBox103.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) ' A2 
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox104.Popis.Text & ":   " & InputBox104.TextBox.Text & " " & InputBox104.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) ' A2 
            Y = Y + itemFont.Height + 20
            'vystup4
            e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y) ' A1
            Y = Y + itemFont.Height + 10
            e.Graphics.DrawString(InputBox105.Popis.Text & ":   " & InputBox105.Vysledek.Text & " " & InputBox105.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox106.Popis.Text & ":   " & InputBox106.Vysledek.Text & " " & InputBox106.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox107.Popis.Text & ":   " & InputBox107.Vysledek.Text & " " & InputBox107.Jednotka.Text, itemFont, Brushes.Black, X2, Y) ' A2
        End If
        Dim myPen2 As New Pen(Drawing.Color.Black, 1)
        ' The footer rule sits 28 px above the bottom margin, and the text 22 px above it, inside
        ' the margin bounds.
        e.Graphics.DrawLine(myPen2, r.Left, r.Top + r.Height - 28, r.Width + r.Left, r.Top + r.Height - 28)
        myPen2.Dispose()
        Dim browserSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, r.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, r.Left, r.Top + r.Height - 22)
        Dim yearSize As SizeF = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, r.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, r.Width + r.Left - yearSize.Width, r.Top + r.Height - 22)
        itm = itm + 1
        ' Pokud existuje dalsi stranka, provedu novy tisk
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Each handler acts only when its button becomes checked. A switch between two buttons raises
    ''' CheckedChanged on both, but RadioChanged runs once.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton101_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton101.CheckedChanged
        If RadioButton101.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton102_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton102.CheckedChanged
        If RadioButton102.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton103_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton103.CheckedChanged
        If RadioButton103.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton104_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton104.CheckedChanged
        If RadioButton104.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton105_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton105.CheckedChanged
        If RadioButton105.Checked = True Then RadioChanged()
    End Sub
    ''' <summary>
    ''' Stores the index of the selected tab so that Modul_Load can reopen it; "0" maps to the first
    ''' tab.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Zapojeni_Delice", "TabPage", e.TabPageIndex.ToString)
    End Sub
End Class
