' Localizes and lays out a resistor-search form with two tabs (automatic and manual search), each
' having an input group, a result list and statistics boxes, and prepares print geometry from
' those lists. On Load, NahrajList runs first to set captions, list columns and panel sizes; then
' each InputBox is switched to text entry, choice list or read-only result mode, and the tab saved
' in settings is selected. At the start of a print job, BeginPrint turns the on-screen column
' widths of the selected tab's list into page columns in the form fields W1–W4 and X01–X04, and
' resets itm to 0.
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

    Private Sub NahrajList()
        ' Each caption key is built from the language prefix plus a section path. Translate gets
        ' the key with Czech text as its second argument. Keys under Global, Tab_Rady and
        ' Veliciny_Razeni are shared with other sections.
        Dim SekceG As String = Language & "/Ostatni_Hledani/"
        Dim SekceC As String = Language & "/Global/"
        Dim SekceT As String = Language & "/Tab_Rady/"
        Dim SekceV As String = Language & "/Veliciny_Razeni/"

        '------------------- Tab Automatické hledání -----------------
        TabPage1.Text = Translate(SekceG & "TabPage01", "Automatické hledání")
        ' Both tabs reuse the same Global keys for their Zadání/Výsledek group captions, so one
        ' translation entry covers both.
        GroupBox2.Text = Translate(SekceC & "Group03", "Zadání")
        GroupBox3.Text = Translate(SekceC & "Group04", "Výsledek")
        GroupBox4.Text = Translate(SekceG & "Group04", "_Statistika")

        ' The automatic tab and the manual tab (InputBox101) read the same key Item01, so their
        ' search-value labels always match.
        InputBox1.Popis.Text = Translate(SekceG & "Item01", "Hledaná hodnota rezistoru")
        '-----------
        InputBox2.Popis.Text = Translate(SekceG & "Text01", "Zbývající čas") & ": "
        '----------
        With Me.List1
            ' Column order matters: BeginPrint reads Columns(0) to Columns(3) by index, so
            ' inserting a column here would shift every printed width.
            .Columns.Add(Translate(SekceG & "List01", "Hodnoty rezistorů v kombinaci"))
            .Columns.Add(Translate(SekceG & "Item102", "Řazení rezistorů"))
            .Columns.Add(Translate(SekceG & "List03", "Skutečná hodnota kombinace"))
            .Columns.Add(Translate(SekceG & "List04", "Odchylka"))
            .Columns.Add("")
            .Columns(1).TextAlign = HorizontalAlignment.Center
            .Columns(2).TextAlign = HorizontalAlignment.Center
            .Columns(3).TextAlign = HorizontalAlignment.Center
            ' A width of -2 sizes a ListView column to its header text. The list is still empty
            ' here, so these widths come from the translated headers, and BeginPrint scales them
            ' later.
            .Columns(0).Width = -2
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = -2
            ' The fifth column has an empty header and width 0, so it is hidden. It still exists,
            ' so items can carry a fifth sub-item without showing it.
            .Columns(4).Width = 0
        End With
        InputBox3.Popis.Text = Translate(SekceG & "Item03", "Počet rezistorů v řadě")
        '-----------
        InputBox4.Popis.Text = Translate(SekceG & "Item04", "Celkem nalezeno kombinací")
        '----------
        InputBox5.Popis.Text = Translate(SekceG & "Item05", "Celkem prohledáno kombinací")
        '-----------
        Stop1.Text = Translate(SekceG & "Button01", "Storno")

        '------------------- Tab Ruční  hledání -----------------
        TabPage2.Text = Translate(SekceG & "TabPage02", "Ruční hledání")
        GroupBox102.Text = Translate(SekceC & "Group03", "Zadání")
        GroupBox103.Text = Translate(SekceC & "Group04", "Výsledek")
        GroupBox104.Text = Translate(SekceG & "Group04", "Statistika")

        InputBox101.Popis.Text = Translate(SekceG & "Item01", "Hledaná hodnota rezistoru")
        '-----------
        InputBox102.Popis.Text = Translate(SekceG & "Item102", "Řazení rezistorů")
        ' Two arrangements are offered: parallel at index 0 and series at index 1. SelectedIndex 0
        ' makes parallel the default.
        InputBox102.PopisVyber.Items.Add(Translate(SekceV & "Radio01", "Paralelní kombinace"))
        InputBox102.PopisVyber.Items.Add(Translate(SekceV & "Radio02", "Sériová kombinace"))
        InputBox102.PopisVyber.SelectedIndex = 0
        '-----------
        InputBox103.Popis.Text = Translate(SekceT & "Column01", "Odporová řada")
        '-----------
        InputBox104.Popis.Text = Translate(SekceG & "Item103", "Počet rezistorů v kombinaci")
        '-----------
        InputBox105.Popis.Text = Translate(SekceG & "Text01", "Zbývající čas") & ": "
        '----------
        With Me.List101
            ' List101 gets the same five columns as List1, so BeginPrint can handle both lists
            ' with identical index-based code.
            .Columns.Add(Translate(SekceG & "List01", "Hodnoty rezistorů v kombinaci"))
            .Columns.Add(Translate(SekceG & "Item102", "Řazení rezistorů"))
            .Columns.Add(Translate(SekceG & "List03", "Skutečná hodnota kombinace"))
            .Columns.Add(Translate(SekceG & "List04", "Odchylka"))
            .Columns.Add("")
            .Columns(1).TextAlign = HorizontalAlignment.Center
            .Columns(2).TextAlign = HorizontalAlignment.Center
            .Columns(3).TextAlign = HorizontalAlignment.Center
            .Columns(0).Width = -2
            .Columns(1).Width = -2
            .Columns(2).Width = -2
            .Columns(3).Width = -2
            .Columns(4).Width = 0
        End With
        InputBox106.Popis.Text = Translate(SekceG & "Item03", "Počet rezistorů v řadě")
        '-----------
        InputBox107.Popis.Text = Translate(SekceG & "Item04", "Celkem nalezeno kombinací")
        '----------
        InputBox108.Popis.Text = Translate(SekceG & "Item05", "Celkem prohledáno kombinací")
        '-----------
        Stop101.Text = Translate(SekceG & "Button01", "Storno")

        ' Each Stop button is placed 20 px before the right edge of its time-remaining box, and
        ' the panel is widened to end 30 px past the button. Example: InputBox2.Left 10, Width 300
        ' and Stop1.Width 75 give Stop1.Left 290 and Panel2.Width 395. The heights are fixed
        ' rather than derived.
        Stop1.Left = InputBox2.Left + InputBox2.Width - 20
        Panel2.Width = Stop1.Left + Stop1.Width + 30
        Panel2.Height = 368

        Stop101.Left = InputBox105.Left + InputBox105.Width - 20
        Panel102.Width = Stop101.Left + Stop101.Width + 30
        Panel102.Height = 450
    End Sub

    ''' <summary>
    ''' Icon 50 comes from the MDI parent's image list, and the Enter/Escape buttons are assigned
    ''' from MDIEasyElectro. NahrajList must run before the blocks below, because it fills
    ''' InputBox102's choices that are only made visible here.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(50)
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls
        NahrajList()

        ' The search value is the only free-text input on this tab. Its unit combo offers Ω and
        ' KΩ, with Ω (index 0) selected.
        With Me.InputBox1
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Items.Add("Ω")
            .JednotkaCombo.Items.Add("KΩ")
            .JednotkaCombo.SelectedIndex = 0
            .JednotkaCombo.Visible = True
        End With
        ' The remaining-time box has no text box; progress is shown through the Jednotka label,
        ' which starts at "0%".
        With Me.InputBox2
            .Popis.Visible = True
            .TextBox.Visible = False
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "0%"
            .Jednotka.Visible = True
        End With

        ' Boxes 3 to 5 are output-only: the text box is hidden, and results appear in Vysledek,
        ' cleared to empty on load.
        With Me.InputBox3
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        With Me.InputBox4
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        With Me.InputBox5
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        With Me.InputBox101
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Items.Add("Ω")
            .JednotkaCombo.Items.Add("KΩ")
            .JednotkaCombo.SelectedIndex = 0
            .JednotkaCombo.Visible = True
        End With
        ' The parallel/series choices and the default index were already set in NahrajList, so
        ' this block only adjusts visibility.
        With Me.InputBox102
            .Popis.Visible = True
            .TextBox.Visible = False
            .PopisVyber.Visible = True
            .JednotkaCombo.Visible = False

            .Jednotka.Visible = False
        End With


        ' Resistor series choices are E3, E6, E12 and E24 as plain strings, with E3 selected by
        ' default.
        With Me.InputBox103
            .Popis.Visible = True
            .TextBox.Visible = False
            .PopisVyber.Items.Add("E3")
            .PopisVyber.Items.Add("E6")
            .PopisVyber.Items.Add("E12")
            .PopisVyber.Items.Add("E24")
            .PopisVyber.SelectedIndex = 0
            .PopisVyber.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        ' The combination size is picked from the strings "2" to "5"; index 0 makes 2 resistors
        ' the default.
        With Me.InputBox104
            .Popis.Visible = True
            .TextBox.Visible = False
            .PopisVyber.Items.Add("2")
            .PopisVyber.Items.Add("3")
            .PopisVyber.Items.Add("4")
            .PopisVyber.Items.Add("5")
            .PopisVyber.SelectedIndex = 0
            .PopisVyber.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With
        With Me.InputBox105
            .Popis.Visible = True
            .TextBox.Visible = False
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "0%"
            .Jednotka.Visible = True
        End With

        With Me.InputBox106
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        With Me.InputBox107
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        With Me.InputBox108
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        ' Only a stored value of exactly "0" opens the automatic tab. Any other value returned by
        ' ReadSetting opens the manual tab.
        If ReadSetting("Setting\Ostatni_Hledani", "TabPage") = "0" Then
            Me.TabControl1.SelectTab(0)
        Else
            Me.TabControl1.SelectTab(1)
        End If

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        Dim gs As System.Drawing.Printing.PageSettings

        ' The print job name is the application product name joined to Label1's text with " - ".
        Me.PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        ' The four margins are written into the document's default page settings. The page size
        ' below is computed from these same settings.
        gs = Me.PrintDocument1.DefaultPageSettings
        gs.Margins.Left = tLeft
        gs.Margins.Top = tTop
        gs.Margins.Right = tRight
        gs.Margins.Bottom = tbottom

        ' velikost stránky
        Me.pageWidth = gs.PaperSize.Width - gs.Margins.Left - gs.Margins.Right
        ' The printable area is the paper size minus the margins, in the paper-size units of
        ' PageSettings (hundredths of an inch). Example: width 850 with left and right margins of
        ' 50 gives pageWidth 750.
        Me.pageHeight = gs.PaperSize.Height - gs.Margins.Top - gs.Margins.Bottom
        ' "tabelární kód" sloužící k poskládání stránky
        '------------------------------------------------------------------------------------
        Me.MaxColums = 3 ' největší počet sloupců
        Me.X1 = gs.Margins.Left   'X1 = Položka
        ' Each printed width is the screen column width times 1.4 plus Korekce, rounded by CInt.
        ' Example: width 100 with Korekce 10 gives CInt(150) = 150.
        Me.W1 = CInt(Me.List1.Columns(0).Width * 1.4 + Korekce)
        Me.W2 = CInt(Me.List1.Columns(1).Width * 1.4 + Korekce)
        Me.W3 = CInt(Me.List1.Columns(2).Width * 1.4 + Korekce)
        Me.W4 = CInt(Me.List1.Columns(3).Width * 1.4 + Korekce)

        Me.W101 = CInt(Me.List101.Columns(0).Width * 1.4 + Korekce)
        Me.W102 = CInt(Me.List101.Columns(1).Width * 1.4 + Korekce)
        Me.W103 = CInt(Me.List101.Columns(2).Width * 1.4 + Korekce)
        Me.W104 = CInt(Me.List101.Columns(3).Width * 1.4 + Korekce)
        ' The page handler prints either tab with W1 to W4, so the manual tab gives them its widths.
        If TabControl1.SelectedTab.Name <> "TabPage1" Then Me.W1 = Me.W101 : Me.W2 = Me.W102 : Me.W3 = Me.W103 : Me.W4 = Me.W104

        ' X0 and X01 both start at the left margin, and each later column starts where the
        ' previous one ends. Example: margin 50, W1 150, W2 120 and W3 130 give X02 200, X03 320
        ' and X04 450.
        Me.X0 = gs.Margins.Left   'X0 = Číslo
        Me.X01 = Me.X1
        Me.X02 = Me.X1 + Me.W1
        Me.X03 = Me.X1 + Me.W1 + Me.W2
        Me.X04 = Me.X1 + Me.W1 + Me.W2 + Me.W3

        '---CELÁ || NAČÍTÁ SE PŘES if (itm = 0) THEN---
        Me.X2 = Me.X1 + 30
        ' ------------------------------------------------------------------------------------
    
        gs = Nothing

        ' In landscape the paper's height and width swap roles for the printable area. The widths,
        ' the manual-tab substitution and the X positions are then recomputed with the same rules
        ' as above.
        If Me.PrintDocument1.DefaultPageSettings.Landscape Then
            Dim gs1 As System.Drawing.Printing.PageSettings
            gs1 = Me.PrintDocument1.DefaultPageSettings

            '------------------------------------------------------------------------------------------
            Me.pageWidth = gs1.PaperSize.Height - gs1.Margins.Left - gs1.Margins.Right
            Me.pageHeight = gs1.PaperSize.Width - gs1.Margins.Top - gs1.Margins.Bottom
            ' velikost stránky
            Me.MaxColums = 3
            Me.X1 = gs1.Margins.Left   'X1 = Položka
            Me.W1 = CInt(Me.List1.Columns(0).Width * 1.4 + Korekce)
            Me.W2 = CInt(Me.List1.Columns(1).Width * 1.4 + Korekce)
            Me.W3 = CInt(Me.List1.Columns(2).Width * 1.4 + Korekce)
            Me.W4 = CInt(Me.List1.Columns(3).Width * 1.4 + Korekce)

            Me.W101 = CInt(Me.List101.Columns(0).Width * 1.4 + Korekce)
            Me.W102 = CInt(Me.List101.Columns(1).Width * 1.4 + Korekce)
            Me.W103 = CInt(Me.List101.Columns(2).Width * 1.4 + Korekce)
            Me.W104 = CInt(Me.List101.Columns(3).Width * 1.4 + Korekce)
            ' As in the portrait branch, the manual tab replaces W1–W4 with List101's widths
            ' before the X positions are built from them.
            If TabControl1.SelectedTab.Name <> "TabPage1" Then Me.W1 = Me.W101 : Me.W2 = Me.W102 : Me.W3 = Me.W103 : Me.W4 = Me.W104

            Me.X0 = gs1.Margins.Left   'X0 = Číslo
            Me.X01 = Me.X1
            Me.X02 = Me.X1 + Me.W1
            Me.X03 = Me.X1 + Me.W1 + Me.W2
            Me.X04 = Me.X1 + Me.W1 + Me.W2 + Me.W3
            '---CELÁ || NAČÍTÁ SE PŘES if (itm = 0) THEN---
            Me.X2 = Me.X1 + 30
            ' ------------------------------------------------------------------------------------
            gs1 = Nothing
        End If
        ' Setting itm to 0 at every BeginPrint means each new print job, including a repeated one,
        ' starts with itm at 0 instead of where the previous job stopped.
        itm = 0
    End Sub

End Class
