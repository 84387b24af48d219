' Sets up a form with two tabs: one calculates shunt resistors for new ammeter ranges, the other
' series resistors for new voltmeter ranges. It also holds the print routines for that form.
' Modul_Load runs when the form loads and calls NahrajList first, so captions and group box sizes
' exist before it sets units, hides result boxes, restores the saved tab and calculation type, and
' shows one circuit picture per tab. The three print entry points all work through PrintDocument1.
' Its BeginPrint handler applies the margins, computes the printable width and height (swapped for
' landscape) and resets the form-level fields pageWidth, pageHeight, X1, X2 and itm before output
' starts.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Zapojeni_Rozsahy
    Inherits System.Windows.Forms.Form

    '============================================================================================================================================
    'Tisk
    '============================================================================================================================================

    Sub TiskNahled()
        ' A new preview dialog is made on each call and disposed in Finally, so every preview
        ' starts with fresh dialog state and its resources are released even when ShowDialog
        ' throws.
        Dim PrintPreviewDialog1 As New PrintPreviewDialog
        Try
            PrintPreviewDialog1.UseAntiAlias = True
            ' The preview renders PrintDocument1, so BeginPrint also runs for the preview pass and
            ' recomputes margins, page size and itm before the preview pages are drawn.
            PrintPreviewDialog1.Document = Me.PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Catch : StandardChyba()
        Finally
            PrintPreviewDialog1.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight away with the document's current page settings and no dialog; any exception
    ''' goes to StandardChyba instead of escaping to the caller.
    ''' </summary>
    Sub Tisk()
        Try : PrintDocument1.Print()
        Catch : StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the print dialog to PrintDocument1, so the printer and page choices made in it apply
    ''' to that same document; printing happens only on OK, and Cancel leaves everything unchanged.
    ''' </summary>
    Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = DialogResult.OK) Then
                ' Read after the dialog has closed, so tLandscape holds the orientation the user
                ' picked in this dialog rather than the earlier one.
                tLandscape = Me.PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch : StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the captions of both tabs through Translate, passing a key built from the language
    ''' prefix, a section name and an item id, with the Czech text as the second argument; it then
    ''' sizes and stacks the group boxes from the positions of their contents. Modul_Load sets the
    ''' list heights before calling this, and the layout depends on them.
    ''' </summary>
    Private Sub NahrajList()
        ' Four key prefixes are built: this module's own section, a global one, and the sections
        ' of two other modules, so labels shared with those modules reuse their entries.
        Dim LngModul As String = Language & "/Zapojeni_Rozsahy/"
        Dim LngGlobal As String = Language & "/Global/"
        Dim LngVeliciny_RLC As String = Language & "/Veliciny_RLC/"
        Dim LngZapojeni_Delice As String = Language & "/Zapojeni_Delice/"

        'TabPage1
        TabPage1.Text = Translate(LngModul & "TabPage01", "Rozsahy ampérmetru")

        ' The three group captions come from the global section, and the same Group03 and Group04
        ' keys are reused for the second tab.
        GroupBox1.Text = Translate(LngGlobal & "Group01", "Typ výpočtu")
        GroupBox2.Text = Translate(LngGlobal & "Group03", "Zadání")
        GroupBox3.Text = Translate(LngGlobal & "Group04", "Výsledek")

        RadioButton1.Text = Translate(LngModul & "Radio01", "Jednoduchý bočník pro pevný rozsah")
        RadioButton2.Text = Translate(LngModul & "Radio02", "Ayrtonův bočník")

        '===============================================================================================================================
        'Zadání Radio1
        InputBox1.Popis.Text = Translate(LngModul & "Item01", "Základní rozsah měřidla")
        InputBox2.Popis.Text = Translate(LngModul & "Item02", "Vnitřní odpor měřidla")
        InputBox3.Popis.Text = Translate(LngModul & "Item03", "Nový rozsah")

        '===============================================================================================================================
        'Výsledky Radio1
        InputBox4.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R1 ]"
        ' The result boxes go in pairs per resistor, R1 to R5: the even-numbered box gets the
        ' resistance caption and the odd-numbered one the load caption, and the same pattern holds
        ' for InputBox104 to InputBox113.
        InputBox5.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R1 ]"
        InputBox6.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R2 ]"
        InputBox7.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R2 ]"
        InputBox8.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R3 ]"
        InputBox9.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R3 ]"
        InputBox10.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R4 ]"
        InputBox11.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R4 ]"
        InputBox12.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R5 ]"
        InputBox13.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R5 ]"

        '===============================================================================================================================
        'Rozmístění prvků
        GroupBox1.Height = RadioButton2.Top + RadioButton2.Height + 10
        ' Each group box starts 5 px below the one above it. For example, with RadioButton2.Top =
        ' 40 and Height = 17, GroupBox1.Height becomes 67 and GroupBox2.Top becomes GroupBox1.Top
        ' + 72.
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        ' The height ends 10 px below ListView1, whose height Modul_Load fixes at 150 before this
        ' runs, so the box follows that value and not the designer height.
        GroupBox2.Height = ListView1.Top + ListView1.Height + 10
        ' The width ends 10 px past InputBox1's right edge, and the picture boxes below are placed
        ' from this width.
        GroupBox2.Width = InputBox1.Left + InputBox1.Width + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5

        ' All twelve pictures for this tab get the same spot: 10 px right of GroupBox2, centred on
        ' its height and shifted 5 px down. For example, with Top = 100, Height = 250 and a
        ' picture 200 high, y = 100 + 5 + 25 = 130. CInt rounds odd half-pixel results, and
        ' Modul_Load makes at most one of them visible.
        PictureBox1_0.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1_0.Height) / 2))
        PictureBox1_1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1_1.Height) / 2))
        PictureBox1_2.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1_2.Height) / 2))
        PictureBox1_3.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1_3.Height) / 2))
        PictureBox1_4.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1_4.Height) / 2))
        PictureBox1_5.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox1_5.Height) / 2))

        PictureBox2_0.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox2_0.Height) / 2))
        PictureBox2_1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox2_1.Height) / 2))
        PictureBox2_2.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox2_2.Height) / 2))
        PictureBox2_3.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox2_3.Height) / 2))
        PictureBox2_4.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox2_4.Height) / 2))
        PictureBox2_5.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + (GroupBox2.Height - PictureBox2_5.Height) / 2))

        ' The panel width comes from PictureBox1_5, and all six pictures share the same Left. The
        ' height equals GroupBox2's bottom plus 5, the same number just given to GroupBox3.Top.
        Panel2.Width = PictureBox1_5.Left + PictureBox1_5.Width + 5
        Panel2.Height = GroupBox2.Top + GroupBox2.Height + 5

        'TabPage2
        TabPage2.Text = Translate(LngModul & "TabPage02", "Rozsahy voltmetru")

        ' The voltmeter tab has no calculation-type group, so only the input and result groups get
        ' captions.
        GroupBox102.Text = Translate(LngGlobal & "Group03", "Zadání")
        GroupBox103.Text = Translate(LngGlobal & "Group04", "Výsledek")

        '===============================================================================================================================
        'Zadání
        InputBox101.Popis.Text = Translate(LngModul & "Item01", "Základní rozsah měřidla")
        ' Item102 is a key used only on this tab, for the meter current. Item01 and Item03 are
        ' shared with the ammeter tab.
        InputBox102.Popis.Text = Translate(LngModul & "Item102", "Proud měřidla")
        InputBox103.Popis.Text = Translate(LngModul & "Item03", "Nový rozsah")

        '===============================================================================================================================
        'Výsledky
        InputBox104.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R1 ]"
        InputBox105.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R1 ]"
        InputBox106.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R2 ]"
        InputBox107.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R2 ]"
        InputBox108.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R3 ]"
        InputBox109.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R3 ]"
        InputBox110.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R4 ]"
        InputBox111.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R4 ]"
        InputBox112.Popis.Text = Translate(LngVeliciny_RLC & "Item01", "Odpor rezistoru") & " [ R5 ]"
        InputBox113.Popis.Text = Translate(LngZapojeni_Delice & "PowerR", "Zatížení rezistoru") & " [ R5 ]"

        '===============================================================================================================================
        'Rozmístění prvků
        GroupBox102.Height = ListView101.Top + ListView101.Height + 10
        ' GroupBox102.Top is not set here, so it keeps its designer position; only its size and
        ' the result box under it are derived.
        GroupBox102.Width = InputBox101.Left + InputBox101.Width + 10
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5

        PictureBox101_0.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + (GroupBox102.Height - PictureBox101_0.Height) / 2))
        PictureBox101_1.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + (GroupBox102.Height - PictureBox101_1.Height) / 2))
        PictureBox101_2.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + (GroupBox102.Height - PictureBox101_2.Height) / 2))
        PictureBox101_3.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + (GroupBox102.Height - PictureBox101_3.Height) / 2))
        PictureBox101_4.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + (GroupBox102.Height - PictureBox101_4.Height) / 2))
        PictureBox101_5.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + (GroupBox102.Height - PictureBox101_5.Height) / 2))

        ' This panel's width is taken from PictureBox101_0, while the first tab uses its _5
        ' picture. The height stops 5 px below GroupBox102, matching GroupBox103.Top.
        Panel102.Width = PictureBox101_0.Left + PictureBox101_0.Width + 5
        Panel102.Height = GroupBox102.Top + GroupBox102.Height + 5
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: icon and cancel button, fixed list heights, texts and layout through
    ''' NahrajList, unit combos and hidden result boxes, then the saved tab and calculation type,
    ''' and last the picture that matches each list's item count.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 45 selects this module's icon in the shared image list, so reordering that list
        ' changes the icon.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(45)
        ' Pressing Escape on this form clicks the main window's cmdCls button.
        Me.CancelButton = MDIEasyElectro.cmdCls

        ' These heights must be set before NahrajList, which derives GroupBox2 and GroupBox102
        ' heights from the list bottoms; calling it first would size the boxes from the designer
        ' heights.
        ListView1.Height = 150
        ListView101.Height = 150

        'Aktualizuje texty
        NahrajList()

        'TabPage1
        With InputBox1
            ' Input boxes show the text box and the unit combo and hide the fixed unit label.
            ' SelectedIndex 1 picks the middle unit, mA.
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Visible = True
            .JednotkaCombo.Items.Add("μA")
            .JednotkaCombo.Items.Add("mA")
            .JednotkaCombo.Items.Add("A")
            .JednotkaCombo.SelectedIndex = 1
        End With
        With InputBox2
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Visible = True
            ' Meter resistance offers only mΩ and Ω; index 1 makes Ω the default.
            .JednotkaCombo.Items.Add("mΩ")
            .JednotkaCombo.Items.Add("Ω")
            .JednotkaCombo.SelectedIndex = 1
        End With
        With InputBox3
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Visible = True
            .JednotkaCombo.Items.Add("μA")
            .JednotkaCombo.Items.Add("mA")
            .JednotkaCombo.Items.Add("A")
            .JednotkaCombo.SelectedIndex = 1
        End With
        ' Result boxes show Vysledek in place of the editable text box, with a fixed unit label (Ω
        ' for resistance, W for load); each starts with empty text and hidden.
        With InputBox4
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox5
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox6
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox7
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox8
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox9
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox10
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox11
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox12
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox13
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        ' The whole result group is hidden too, so the tab opens with no results showing.
        GroupBox3.Visible = False

        'TabPage2
        With InputBox101
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Visible = True
            ' The voltmeter base range offers μV, mV and V, with mV as the default.
            .JednotkaCombo.Items.Add("μV")
            .JednotkaCombo.Items.Add("mV")
            .JednotkaCombo.Items.Add("V")
            .JednotkaCombo.SelectedIndex = 1
        End With
        With InputBox102
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Visible = True
            ' Meter current offers μA and mA; index 1 selects mA.
            .JednotkaCombo.Items.Add("μA")
            .JednotkaCombo.Items.Add("mA")
            .JednotkaCombo.SelectedIndex = 1
        End With
        With InputBox103
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Visible = True
            ' The new range has only two units, so index 1 here selects V, not the middle entry as
            ' in the three-item combos.
            .JednotkaCombo.Items.Add("mV")
            .JednotkaCombo.Items.Add("V")
            .JednotkaCombo.SelectedIndex = 1
        End With
        With InputBox104
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox105
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox106
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox107
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox108
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox109
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox110
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox111
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        With InputBox112
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "Ω"
            .Visible = False
        End With
        With InputBox113
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "W"
            .Visible = False
        End With
        GroupBox103.Visible = False

        'Karta
        If ReadSetting("Setting\Zapojeni_Rozsahy", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
            Me.AcceptButton = Pridat1
        Else
            TabControl1.SelectTab(1)
            Me.AcceptButton = Pridat101
        End If

        'Načte poslední zadání
        If ReadSetting("Setting\Zapojeni_Rozsahy", "Action") = "1" Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If

        '===============================================================================================================================
        'TabPage1
        PictureBox1_0.Visible = False
        PictureBox1_1.Visible = False
        PictureBox1_2.Visible = False
        PictureBox1_3.Visible = False
        PictureBox1_4.Visible = False
        PictureBox1_5.Visible = False
        PictureBox2_0.Visible = False
        PictureBox2_1.Visible = False
        PictureBox2_2.Visible = False
        PictureBox2_3.Visible = False
        PictureBox2_4.Visible = False
        PictureBox2_5.Visible = False

        If RadioButton1.Checked = True Then
            Select Case ListView1.Items.Count
                Case 0 : PictureBox1_0.Visible = True
                Case 1 : PictureBox1_1.Visible = True
                Case 2 : PictureBox1_2.Visible = True
                Case 3 : PictureBox1_3.Visible = True
                Case 4 : PictureBox1_4.Visible = True
                Case 5 : PictureBox1_5.Visible = True
            End Select
        Else
            Select Case ListView1.Items.Count
                Case 0 : PictureBox2_0.Visible = True
                Case 1 : PictureBox2_1.Visible = True
                Case 2 : PictureBox2_2.Visible = True
                Case 3 : PictureBox2_3.Visible = True
                Case 4 : PictureBox2_4.Visible = True
                Case 5 : PictureBox2_5.Visible = True
            End Select
        End If

        '===============================================================================================================================
        'TabPage2
        PictureBox101_0.Visible = False
        PictureBox101_1.Visible = False
        PictureBox101_2.Visible = False
        PictureBox101_3.Visible = False
        PictureBox101_4.Visible = False
        PictureBox101_5.Visible = False

        Select Case ListView101.Items.Count
            Case 0 : PictureBox101_0.Visible = True
            Case 1 : PictureBox101_1.Visible = True
            Case 2 : PictureBox101_2.Visible = True
            Case 3 : PictureBox101_3.Visible = True
            Case 4 : PictureBox101_4.Visible = True
            Case 5 : PictureBox101_5.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs once at the start of each print or preview run. It names the document after the product
    ''' and Label1, applies the margins, and computes the printable area from PaperSize minus
    ''' margins, in hundredths of an inch.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text
        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom
            ' For example, a portrait paper size of 827 × 1169 with 50 on every margin gives
            ' pageWidth = 727 and pageHeight = 1069.
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            X1 = .Margins.Left
            ' X2 is always 30 units to the right of X1, the left margin.
            X2 = X1 + 30
        End With
        ' PaperSize keeps its portrait width and height even when the page is landscape, so this
        ' block swaps them. The same example gives pageWidth = 1069 and pageHeight = 727, while X1
        ' and X2 keep the values set above.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With Me.PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If

        ' itm is reset at the start of every run, including preview runs, so a value left by an
        ' earlier run does not carry over.
        itm = 0
    End Sub
End Class
