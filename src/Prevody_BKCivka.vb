' Reads the color code of an inductor on two tabs, one per band scheme, and each tab has its own
' band colors, digits, multiplier and tolerance fields. A color button stores the value and color
' for one band, then calls that band's painter (Prvni, Druhy, Ctvrty or Paty). The painter draws a
' rectangle into the image of the active tab's picture box through GetGRaphicsObject and then runs
' Vypocet, which refills the nominal, tolerance, minimum and maximum result boxes. Modul_Load must
' run NahrajList first, so the picture boxes already hold an image before Treti paints on it, and
' it clears StartModul only after that. Printing uses the shared PrintDocument1: BeginPrint fixes
' the margins and text columns, and PrintPage draws one page from the labels the active tab
' currently shows.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math

Public Class Prevody_BKCivka
    ''' <summary>
    ''' Colors last chosen for the first, second, fourth and fifth bands on TabPage1. The third band
    ''' has no field because Treti paints it silver.
    ''' </summary>
    Dim Fill01, Fill02, Fill04, Fill05 As System.Drawing.Color
    ''' <summary>
    ''' Band colors for the second tab, used the same way as the TabPage1 set above.
    ''' </summary>
    Dim Fill101, Fill102, Fill104, Fill105 As System.Drawing.Color
    ''' <summary>
    ''' TabPage1 band values: p1 and p2 are the digits 0–9, p4 is the multiplier (0.01 to 10000) and
    ''' p5 is the tolerance in percent. All of them are 0 until a button sets them.
    ''' </summary>
    Dim p4, p2, p1, p5 As Double
    ''' <summary>
    ''' Tolerance text shown unchanged in InputBox2, for example "±5%". It stays Nothing until a
    ''' tolerance button is pressed.
    ''' </summary>
    Dim pp5 As String
    ''' <summary>
    ''' Second-tab counterparts of p1, p2, p4 and p5. The tolerance here can be 1, 2, 3, 4, 5, 10 or
    ''' 20 percent.
    ''' </summary>
    Dim p104, p102, p101, p105 As Double
    Dim pp105 As String
    ''' <summary>
    ''' Stays True during Modul_Load until Treti has painted. While it is True, GetGRaphicsObject
    ''' ignores the selected tab and returns a drawing surface for PictureBox101.
    ''' </summary>
    Dim StartModul As Boolean = True
    ''' <summary>
    ''' Printable area in page units. PrintDocument1_BeginPrint recomputes it, swapping width and
    ''' height for landscape.
    ''' </summary>
    Dim pageWidth, pageHeight As Integer
    ''' <summary>
    ''' Copied from the page settings after the print dialog is confirmed in TiskMenu.
    ''' </summary>
    Dim tLandscape As Boolean = True
    Dim MaxColums As Integer
    ''' <summary>
    ''' X1 is the left margin used for headings, and X2 is a 30-unit indent for the picture and
    ''' result lines. Y is the running vertical position while a page is drawn.
    ''' </summary>
    Dim X, X0, X01, X02, X1, X11, X2, X3, W0, W1, W2, Y As Integer
    ''' <summary>
    ''' Title font drawn beside the module icon on the printout. PrintPage uses its Height to centre
    ''' it vertically against the icon.
    ''' </summary>
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    ''' <summary>
    ''' Underlined bold font for the group box headings on the printed page.
    ''' </summary>
    Private headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    ''' <summary>
    ''' Font for the result lines and the footer. Its Height also sets the spacing between printed
    ''' rows.
    ''' </summary>
    Private itemFont As New Font("Arial", 10)
    Dim Korekce As Byte = 10
    ''' <summary>
    ''' Pages produced in the current print job. BeginPrint resets it to 0 and each PrintPage call
    ''' adds one.
    ''' </summary>
    Dim itm As Integer
    ''' <summary>
    ''' Incremented on every PrintPage call. Unlike itm, BeginPrint does not reset it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Shows a maximised, anti-aliased preview of PrintDocument1; the preview raises BeginPrint and
    ''' PrintPage just as real printing does. The dialog is created per call and disposed in
    ''' Finally, even when ShowDialog throws and the exception goes to StandardChyba.
    ''' </summary>
    Sub TiskNahled()
        Dim PrintPreviewDialog1 As New PrintPreviewDialog
        Try
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Catch
            StandardChyba()
        Finally
            PrintPreviewDialog1.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints with the current settings of PrintDocument1 and no dialog. Any exception from the
    ''' print pipeline, including one raised inside PrintPage, goes to StandardChyba.
    ''' </summary>
    Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user choose the printer and page settings with the help button shown. Only on OK is
    ''' the landscape choice copied to tLandscape and the document printed, so Cancel prints
    ''' nothing.
    ''' </summary>
    Sub TiskMenu()
        Dim result As DialogResult
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            result = PrintDialog1.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the result boxes of the selected tab from that tab's band fields. The two digit
    ''' bands are joined as text and read back as a number, then scaled by the multiplier and
    ''' divided by 1000. PrevJednotek then decides the unit step, and the tolerance widens the
    ''' nominal value symmetrically by a percentage.
    ''' </summary>
    Sub Vypocet()
        Dim vysl(2) As Double
        ' The tab is chosen by page name, so a page not named "TabPage1" always takes the
        ' second-tab branch.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' & joins the two digits as text before the implicit conversion to Double. For
            ' example, p1 = 4 and p2 = 7 give "47", i.e. 47, not 11. Both digits come from buttons
            ' as whole numbers 0–9, so the text is always one or two digits; two zeros give "00",
            ' which is 0.
            vysl(0) = p1 & p2
            ' Applies the multiplier. With 47 and p4 = 100 this gives 4700; with the gold value
            ' 0.1 it gives 4.7.
            vysl(1) = vysl(0) * p4
            ' Divides by 1000 before the unit is selected: 4700 becomes 4.7.
            Dim vystup As Double = vysl(1) / 1000
            Dim desiny0 As Byte = 0
            Dim maxIndex As Byte = 4
            Dim index As String = "m"
            ' index starts as "m" and is then read with CByte, so whatever PrevJednotek leaves in
            ' index selects the unit label below. maxIndex 4 equals the highest branch, H.
            PrevJednotek(vystup, index, desiny0, maxIndex)
            ' Values 0 to 4 map to pH, nH, μH, mH and H, and the nominal, minimum and maximum
            ' boxes all get the same unit. Any other number leaves the labels as they were. The
            ' tolerance box has no unit.
            If CByte(index) = 0 Then
                InputBox1.Jednotka.Text = "pH"
                InputBox3.Jednotka.Text = "pH"
                InputBox4.Jednotka.Text = "pH"
            ElseIf CByte(index) = 1 Then
                InputBox1.Jednotka.Text = "nH"
                InputBox3.Jednotka.Text = "nH"
                InputBox4.Jednotka.Text = "nH"
            ElseIf CByte(index) = 2 Then
                InputBox1.Jednotka.Text = "μH"
                InputBox3.Jednotka.Text = "μH"
                InputBox4.Jednotka.Text = "μH"
            ElseIf CByte(index) = 3 Then
                InputBox1.Jednotka.Text = "mH"
                InputBox3.Jednotka.Text = "mH"
                InputBox4.Jednotka.Text = "mH"
            ElseIf CByte(index) = 4 Then
                InputBox1.Jednotka.Text = "H"
                InputBox3.Jednotka.Text = "H"
                InputBox4.Jednotka.Text = "H"
            End If
            ' Desetiny is the format string shared by all three numeric boxes of both tabs.
            InputBox1.Vysledek.Text = Format(vystup, Desetiny)
            InputBox2.Vysledek.Text = pp5
            ' Minimum and maximum are the nominal value minus and plus p5 percent of itself. With
            ' vystup 47 and p5 = 10, min = 47 − 4.7 = 42.3 and max = 51.7. While p5 is still 0,
            ' both equal the nominal value.
            Dim min As Double = vystup - (vystup / 100 * p5)
            InputBox3.Vysledek.Text = Format(min, Desetiny)
            Dim max As Double = vystup + (vystup / 100 * p5)
            InputBox4.Vysledek.Text = Format(max, Desetiny)
        Else
            ' Repeats the same steps on the 10x fields and writes to the 10x boxes. A change to
            ' the formula has to be made in both branches to keep the tabs consistent.
            vysl(0) = p101 & p102
            vysl(1) = vysl(0) * p104
            Dim vystup As Double = vysl(1) / 1000
            Dim desiny0 As Byte = 0
            Dim maxIndex As Byte = 4
            Dim index As String = "m"
            ' Same unit selection as on TabPage1: index enters as "m" and is read back with CByte.
            PrevJednotek(vystup, index, desiny0, maxIndex)
            If CByte(index) = 0 Then
                InputBox101.Jednotka.Text = "pH"
                InputBox103.Jednotka.Text = "pH"
                InputBox104.Jednotka.Text = "pH"
            ElseIf CByte(index) = 1 Then
                InputBox101.Jednotka.Text = "nH"
                InputBox103.Jednotka.Text = "nH"
                InputBox104.Jednotka.Text = "nH"
            ElseIf CByte(index) = 2 Then
                InputBox101.Jednotka.Text = "μH"
                InputBox103.Jednotka.Text = "μH"
                InputBox104.Jednotka.Text = "μH"
            ElseIf CByte(index) = 3 Then
                InputBox101.Jednotka.Text = "mH"
                InputBox103.Jednotka.Text = "mH"
                InputBox104.Jednotka.Text = "mH"
            ElseIf CByte(index) = 4 Then
                InputBox101.Jednotka.Text = "H"
                InputBox103.Jednotka.Text = "H"
                InputBox104.Jednotka.Text = "H"
            End If
            InputBox101.Vysledek.Text = Format(vystup, Desetiny)
            ' pp105 is Nothing until a tolerance is chosen, which leaves this box empty.
            InputBox102.Vysledek.Text = pp105
            ' Same percentage spread as on TabPage1, using p105.
            Dim min As Double = vystup - (vystup / 100 * p105)
            InputBox103.Vysledek.Text = Format(min, Desetiny)
            Dim max As Double = vystup + (vystup / 100 * p105)
            InputBox104.Vysledek.Text = Format(max, Desetiny)
        End If
    End Sub
    ''' <summary>
    ''' Loads the translated captions for both tabs, with Czech text as the fallback, and clears the
    ''' result boxes. It then lays out the color buttons column by column and sizes the group boxes,
    ''' picture boxes and panels around them. Each button is placed from the one laid out just
    ''' before it, so the order of these blocks matters.
    ''' </summary>
    Private Sub NahrajList()
        ' Translation keys are built as language/section/key. The module section holds the tab
        ' titles and the Global section holds the shared words and color names.
        Dim sPath As String = Language & "/Prev_BKCivka/"
        Dim sPathGlobal As String = Language & "/Global/"
        TabPage1.Text = Translate(sPath & "TabPage01", "EIA Standard")
        TabPage2.Text = Translate(sPath & "TabPage02", "Vojenský Standard")
        InputBox1.Popis.Text = Translate(sPathGlobal & "Nominal", "Nominální") & " " & Translate(sPathGlobal & "Value", "hodnota")
        ' Units start as H; Vypocet replaces them after the first calculation.
        InputBox1.Jednotka.Text = "H"
        InputBox2.Popis.Text = Translate(sPathGlobal & "Tolerance", "Tolerance")
        InputBox3.Popis.Text = Translate(sPathGlobal & "Minimum", "Minimální") & " " & Translate(sPathGlobal & "Value", "hodnota")
        InputBox3.Jednotka.Text = "H"
        InputBox4.Popis.Text = Translate(sPathGlobal & "Maximum", "Maximální") & " " & Translate(sPathGlobal & "Value", "hodnota")
        InputBox4.Jednotka.Text = "H"
        GroupBox2.Text = Translate(sPathGlobal & "Group03", "Zadání")
        GroupBox3.Text = Translate(sPathGlobal & "Group04", "Výsledek")
        ' Clearing the results means that after a reload no stale numbers show until the next
        ' button press.
        InputBox1.Vysledek.Text = String.Empty
        InputBox2.Vysledek.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty
        InputBox4.Vysledek.Text = String.Empty
        InputBox101.Popis.Text = Translate(sPathGlobal & "Nominal", "Nominální") & " " & Translate(sPathGlobal & "Value", "hodnota")
        InputBox101.Jednotka.Text = "H"
        InputBox102.Popis.Text = Translate(sPathGlobal & "Tolerance", "Tolerance")
        InputBox103.Popis.Text = Translate(sPathGlobal & "Minimum", "Minimální") & " " & Translate(sPathGlobal & "Value", "hodnota")
        InputBox103.Jednotka.Text = "H"
        InputBox104.Popis.Text = Translate(sPathGlobal & "Maximum", "Maximální") & " " & Translate(sPathGlobal & "Value", "hodnota")
        InputBox104.Jednotka.Text = "H"
        GroupBox102.Text = Translate(sPathGlobal & "Group03", "Zadání")
        GroupBox103.Text = Translate(sPathGlobal & "Group04", "Výsledek")
        InputBox101.Vysledek.Text = String.Empty
        InputBox102.Vysledek.Text = String.Empty
        InputBox103.Vysledek.Text = String.Empty
        InputBox104.Vysledek.Text = String.Empty

        ' Column 1 (first digit) starts at (21,19). Black gets white text so it stays readable.
        With Button1
            .Location = New Point(21, 19)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With

        ' Each button sits directly under the previous one (Top + Height), so the ten digit colors
        ' form a gap-free column from black to white.
        With Button2
            .Location = New Point(Button1.Left, Button1.Top + Button1.Height)
            .BackColor = Hneda
            .Text = Translate(sPathGlobal & "Brown", "Hnědá")
        End With
        With Button3
            .Location = New Point(Button2.Left, Button2.Top + Button2.Height)
            .BackColor = Cervena
            .Text = Translate(sPathGlobal & "Red", "Červená")
        End With
        With Button4
            .Location = New Point(Button3.Left, Button3.Top + Button3.Height)
            .BackColor = Oranzova
            .Text = Translate(sPathGlobal & "Orange", "Oranžová")
        End With
        With Button5
            .Location = New Point(Button4.Left, Button4.Top + Button4.Height)
            .BackColor = Zluta
            .Text = Translate(sPathGlobal & "Yellow", "Žlutá")
        End With
        With Button6
            .Location = New Point(Button5.Left, Button5.Top + Button5.Height)
            .BackColor = Zelena
            .Text = Translate(sPathGlobal & "Green", "Zelená")
        End With
        With Button7
            .Location = New Point(Button6.Left, Button6.Top + Button6.Height)
            .BackColor = Modra
            .Text = Translate(sPathGlobal & "Blue", "Modrá")
        End With
        With Button8
            .Location = New Point(Button7.Left, Button7.Top + Button7.Height)
            .BackColor = Fialova
            .Text = Translate(sPathGlobal & "Violet", "Fialová")
        End With
        With Button9
            .Location = New Point(Button8.Left, Button8.Top + Button8.Height)
            .BackColor = Seda
            .Text = Translate(sPathGlobal & "Grey", "Šedá")
        End With
        With Button10
            .Location = New Point(Button9.Left, Button9.Top + Button9.Height)
            .BackColor = Bila
            .Text = Translate(sPathGlobal & "White", "Bílá")
        End With

        ' Column 2 (second digit) starts to the right of column 1 at the same top.
        With Button11
            .Location = New Point(Button1.Left + Button1.Width, 19)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With
        With Button12
            .Location = New Point(Button11.Left, Button11.Top + Button11.Height)
            .BackColor = Hneda
            .Text = Translate(sPathGlobal & "Brown", "Hnědá")
        End With
        With Button13
            .Location = New Point(Button12.Left, Button12.Top + Button12.Height)
            .BackColor = Cervena
            .Text = Translate(sPathGlobal & "Red", "Červená")
        End With
        With Button14
            .Location = New Point(Button13.Left, Button13.Top + Button13.Height)
            .BackColor = Oranzova
            .Text = Translate(sPathGlobal & "Orange", "Oranžová")
        End With
        With Button15
            .Location = New Point(Button14.Left, Button14.Top + Button14.Height)
            .BackColor = Zluta
            .Text = Translate(sPathGlobal & "Yellow", "Žlutá")
        End With
        With Button16
            .Location = New Point(Button15.Left, Button15.Top + Button15.Height)
            .BackColor = Zelena
            .Text = Translate(sPathGlobal & "Green", "Zelená")
        End With
        With Button17
            .Location = New Point(Button16.Left, Button16.Top + Button16.Height)
            .BackColor = Modra
            .Text = Translate(sPathGlobal & "Blue", "Modrá")
        End With
        With Button18
            .Location = New Point(Button17.Left, Button17.Top + Button17.Height)
            .BackColor = Fialova
            .Text = Translate(sPathGlobal & "Violet", "Fialová")
        End With
        With Button19
            .Location = New Point(Button18.Left, Button18.Top + Button18.Height)
            .BackColor = Seda
            .Text = Translate(sPathGlobal & "Grey", "Šedá")
        End With
        With Button20
            .Location = New Point(Button19.Left, Button19.Top + Button19.Height)
            .BackColor = Bila
            .Text = Translate(sPathGlobal & "White", "Bílá")
        End With

        ' Column 3 (multiplier) stacks black through yellow for ×1 to ×10000.
        With Button31
            .Location = New Point(Button11.Left + Button11.Width, 19)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With
        With Button32
            .Location = New Point(Button31.Left, Button31.Top + Button31.Height)
            .BackColor = Hneda
            .Text = Translate(sPathGlobal & "Brown", "Hnědá")
        End With
        With Button33
            .Location = New Point(Button32.Left, Button32.Top + Button32.Height)
            .BackColor = Cervena
            .Text = Translate(sPathGlobal & "Red", "Červená")
        End With
        With Button34
            .Location = New Point(Button33.Left, Button33.Top + Button33.Height)
            .BackColor = Oranzova
            .Text = Translate(sPathGlobal & "Orange", "Oranžová")
        End With
        With Button35
            .Location = New Point(Button34.Left, Button34.Top + Button34.Height)
            .BackColor = Zluta
            .Text = Translate(sPathGlobal & "Yellow", "Žlutá")
        End With
        ' Gold and silver multipliers do not continue the stack. They are placed in column 3 at
        ' the height of the grey (Button19) and white rows, leaving a gap under yellow.
        With Button36
            .Location = New Point(Button19.Left + Button19.Width, Button19.Top)
            .BackColor = Zlata
            .Text = Translate(sPathGlobal & "Gold", "Zlatá")
        End With
        With Button37
            .Location = New Point(Button36.Left, Button36.Top + Button36.Height)
            .BackColor = Stribrna
            .Text = Translate(sPathGlobal & "Silver", "Stříbrná")
        End With

        ' Column 4 (tolerance) has black at the top, with gold and silver at the grey and white
        ' rows to the right of the multiplier's gold and silver.
        With Button41
            .Location = New Point(Button31.Left + Button31.Width, Button31.Top)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With
        ' Tolerance gold is placed from the multiplier gold button, not from Button41, so it
        ' shares the grey row.
        With Button42
            .Location = New Point(Button36.Left + Button36.Width, Button36.Top)
            .BackColor = Zlata
            .Text = Translate(sPathGlobal & "Gold", "Zlatá")
        End With
        With Button43
            .Location = New Point(Button42.Left, Button42.Top + Button42.Height)
            .BackColor = Stribrna
            .Text = Translate(sPathGlobal & "Silver", "Stříbrná")
        End With

        ' The second tab repeats this layout with the 10x buttons. Its tolerance column stacks
        ' black through yellow and adds gold and silver at the grey and white rows.
        With Button101
            .Location = New Point(21, 19)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With

        With Button102
            .Location = New Point(Button101.Left, Button101.Top + Button101.Height)
            .BackColor = Hneda
            .Text = Translate(sPathGlobal & "Brown", "Hnědá")
        End With
        With Button103
            .Location = New Point(Button102.Left, Button102.Top + Button102.Height)
            .BackColor = Cervena
            .Text = Translate(sPathGlobal & "Red", "Červená")
        End With
        With Button104
            .Location = New Point(Button103.Left, Button103.Top + Button103.Height)
            .BackColor = Oranzova
            .Text = Translate(sPathGlobal & "Orange", "Oranžová")
        End With
        With Button105
            .Location = New Point(Button104.Left, Button104.Top + Button104.Height)
            .BackColor = Zluta
            .Text = Translate(sPathGlobal & "Yellow", "Žlutá")
        End With
        With Button106
            .Location = New Point(Button105.Left, Button105.Top + Button105.Height)
            .BackColor = Zelena
            .Text = Translate(sPathGlobal & "Green", "Zelená")
        End With
        With Button107
            .Location = New Point(Button106.Left, Button106.Top + Button106.Height)
            .BackColor = Modra
            .Text = Translate(sPathGlobal & "Blue", "Modrá")
        End With
        With Button108
            .Location = New Point(Button107.Left, Button107.Top + Button107.Height)
            .BackColor = Fialova
            .Text = Translate(sPathGlobal & "Violet", "Fialová")
        End With
        With Button109
            .Location = New Point(Button108.Left, Button108.Top + Button108.Height)
            .BackColor = Seda
            .Text = Translate(sPathGlobal & "Grey", "Šedá")
        End With
        With Button110
            .Location = New Point(Button109.Left, Button109.Top + Button109.Height)
            .BackColor = Bila
            .Text = Translate(sPathGlobal & "White", "Bílá")
        End With

        With Button111
            .Location = New Point(Button101.Left + Button101.Width, 19)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With
        With Button112
            .Location = New Point(Button111.Left, Button111.Top + Button111.Height)
            .BackColor = Hneda
            .Text = Translate(sPathGlobal & "Brown", "Hnědá")
        End With
        With Button113
            .Location = New Point(Button112.Left, Button112.Top + Button112.Height)
            .BackColor = Cervena
            .Text = Translate(sPathGlobal & "Red", "Červená")
        End With
        With Button114
            .Location = New Point(Button113.Left, Button113.Top + Button113.Height)
            .BackColor = Oranzova
            .Text = Translate(sPathGlobal & "Orange", "Oranžová")
        End With
        With Button115
            .Location = New Point(Button114.Left, Button114.Top + Button114.Height)
            .BackColor = Zluta
            .Text = Translate(sPathGlobal & "Yellow", "Žlutá")
        End With
        With Button116
            .Location = New Point(Button115.Left, Button115.Top + Button115.Height)
            .BackColor = Zelena
            .Text = Translate(sPathGlobal & "Green", "Zelená")
        End With
        With Button117
            .Location = New Point(Button116.Left, Button116.Top + Button116.Height)
            .BackColor = Modra
            .Text = Translate(sPathGlobal & "Blue", "Modrá")
        End With
        With Button118
            .Location = New Point(Button117.Left, Button117.Top + Button117.Height)
            .BackColor = Fialova
            .Text = Translate(sPathGlobal & "Violet", "Fialová")
        End With
        With Button119
            .Location = New Point(Button118.Left, Button118.Top + Button118.Height)
            .BackColor = Seda
            .Text = Translate(sPathGlobal & "Grey", "Šedá")
        End With
        With Button120
            .Location = New Point(Button119.Left, Button119.Top + Button119.Height)
            .BackColor = Bila
            .Text = Translate(sPathGlobal & "White", "Bílá")
        End With

        With Button131
            .Location = New Point(Button111.Left + Button111.Width, 19)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With
        With Button132
            .Location = New Point(Button131.Left, Button131.Top + Button131.Height)
            .BackColor = Hneda
            .Text = Translate(sPathGlobal & "Brown", "Hnědá")
        End With
        With Button133
            .Location = New Point(Button132.Left, Button132.Top + Button132.Height)
            .BackColor = Cervena
            .Text = Translate(sPathGlobal & "Red", "Červená")
        End With
        With Button134
            .Location = New Point(Button133.Left, Button133.Top + Button133.Height)
            .BackColor = Oranzova
            .Text = Translate(sPathGlobal & "Orange", "Oranžová")
        End With
        With Button135
            .Location = New Point(Button134.Left, Button134.Top + Button134.Height)
            .BackColor = Zluta
            .Text = Translate(sPathGlobal & "Yellow", "Žlutá")
        End With
        With Button136
            .Location = New Point(Button119.Left + Button119.Width, Button119.Top)
            .BackColor = Zlata
            .Text = Translate(sPathGlobal & "Gold", "Zlatá")
        End With
        With Button137
            .Location = New Point(Button136.Left, Button136.Top + Button136.Height)
            .BackColor = Stribrna
            .Text = Translate(sPathGlobal & "Silver", "Stříbrná")
        End With

        ' The tolerance column here stacks five colors under black, unlike column 4 on TabPage1.
        With Button141
            .Location = New Point(Button131.Left + Button131.Width, Button131.Top)
            .BackColor = Cerna
            .ForeColor = Bila
            .Text = Translate(sPathGlobal & "Black", "Černá")
        End With
        With Button142
            .Location = New Point(Button141.Left, Button141.Top + Button141.Height)
            .BackColor = Hneda
            .Text = Translate(sPathGlobal & "Brown", "Hnědá")
        End With
        With Button143
            .Location = New Point(Button142.Left, Button142.Top + Button142.Height)
            .BackColor = Cervena
            .Text = Translate(sPathGlobal & "Red", "Červená")
        End With
        With Button144
            .Location = New Point(Button143.Left, Button143.Top + Button143.Height)
            .BackColor = Oranzova
            .Text = Translate(sPathGlobal & "Orange", "Oranžová")
        End With

        With Button145
            .Location = New Point(Button144.Left, Button144.Top + Button144.Height)
            .BackColor = Zluta
            .Text = Translate(sPathGlobal & "Yellow", "Žlutá")
        End With
        With Button146
            .Location = New Point(Button136.Left + Button136.Width, Button136.Top)
            .BackColor = Zlata
            .Text = Translate(sPathGlobal & "Gold", "Zlatá")
        End With
        With Button147
            .Location = New Point(Button146.Left, Button146.Top + Button146.Height)
            .BackColor = Stribrna
            .Text = Translate(sPathGlobal & "Silver", "Stříbrná")
        End With

        ' Group box height is the bottom of the last column-2 button plus a 10-unit margin. The
        ' result group goes 5 below it and is sized to fit its last input box.
        GroupBox2.Height = Button20.Top + Button20.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox4.Top + InputBox4.Height + 10
        ' The picture sits 30 to the right of the tolerance column and is vertically centred on
        ' the input group. With group height 240, top 10 and picture height 50, its top is (240 −
        ' 50) / 2 + 10 = 105. The division yields a Double that is converted to an integer
        ' coordinate.
        PictureBox1.Location = New Point(Button41.Left + Button41.Width + 30, ((GroupBox2.Height - PictureBox1.Height) / 2) + GroupBox2.Top)
        ' The panel grows to enclose the picture plus 30 and the result group plus 5.
        Panel2.Width = PictureBox1.Left + PictureBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

        ' Second-tab sizing follows the same rules, based on Button120, InputBox104 and Button141.
        GroupBox102.Height = Button120.Top + Button120.Height + 10
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
        GroupBox103.Height = InputBox104.Top + InputBox104.Height + 10
        PictureBox101.Location = New Point(Button141.Left + Button141.Width + 30, ((GroupBox102.Height - PictureBox101.Height) / 2) + GroupBox102.Top)
        Panel102.Width = PictureBox101.Left + PictureBox101.Width + 30
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5

        ' Both picture boxes start with the first ImageList image. The band painters draw into
        ' these images, so this must run before any painting.
        PictureBox1.Image = ImageList1.Images.Item(0)
        PictureBox101.Image = ImageList1.Images.Item(0)
    End Sub
    ''' <summary>
    ''' The order matters. Captions and images come first (NahrajList), then Treti paints the fixed
    ''' silver band while StartModul is still True, and only then is the flag cleared so later
    ''' painting follows the selected tab.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Icon 57 of the main window's list. It is also drawn at the top of every printed page.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images.Item(57)
        ' Makes the label, value and unit parts of the input boxes visible. The tolerance boxes (2
        ' and 102) show no unit.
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
        ' With StartModul True, GetGRaphicsObject returns PictureBox101's surface, so this silver
        ' band lands on the second tab's picture.
        Treti()
        StartModul = False
        ' The saved tab index is compared as text: exactly "0" opens the first tab and any other
        ' value opens the second.
        If ReadSetting("Setting\Prevody_BKCivka", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If
    End Sub
    ''' <summary>
    ''' Prepares every print job: names it after the product and module title, applies the shared
    ''' margins, computes the printable area and the two text columns, and resets the per-job page
    ''' counter.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom

            ' Portrait case is paper size minus margins. For example, paper 827 wide with margins
            ' of 50 on each side gives 727.
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            X1 = .Margins.Left
            X2 = X1 + 30
        End With

        ' In landscape the paper dimensions are swapped, so width comes from PaperSize.Height and
        ' height from PaperSize.Width. The text columns stay at the left margin.
        If PrintDocument1.DefaultPageSettings.Landscape = True Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If
        itm = 0
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim cElips As Rectangle
        Dim Sv As SizeF
        Dim Pero As Pen
        ' All positions are taken relative to this page's margin rectangle.
        Dim Rectikol As Rectangle = e.MarginBounds
        i = i + 1
        '***************************************
        'vysek na text k logu EasyElektro ****** 
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' The title is drawn 5 units right of the icon and centred on it, at top + iconHeight/2 −
        ' fontHeight/2.
        e.Graphics.DrawString(Label1.Text, tableFont, System.Drawing.Brushes.Black, Rectikol.Left + ModulIcon.Width + 5, Rectikol.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        '***************************************
        'Logo EasyElektro ****** 
        cElips = New Rectangle(Rectikol.Left, Rectikol.Top, ModulIcon.Width, ModulIcon.Height)
        ' Icon printed at the top-left margin corner at its on-screen size.
        e.Graphics.DrawImage(ModulIcon.Image, cElips)
        '***************************************
        'vysek ****** 
        Pero = New Pen(Color.Black, 3)
        ' A 3-unit rule 5 units below the icon, across the full margin width.
        e.Graphics.DrawLine(Pero, Rectikol.Left, Rectikol.Top + ModulIcon.Height + 5, Rectikol.Width + Rectikol.Left, Rectikol.Top + ModulIcon.Height + 5)
        Pero.Dispose()
        '***************************************
        'vypis textu
        Y = Rectikol.Top + ModulIcon.Height + 30
        ' The printout follows the selected tab and prints whatever its boxes show at that moment,
        ' including empty results.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            '1 radek
            'modul
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)

            '2 radek
            'obrazek
            cElips = New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
            ' The picture is printed with its current band paint at on-screen size, indented to
            ' X2; the next heading starts 15 below it.
            e.Graphics.DrawImage(PictureBox1.Image, cElips)
            Y += (PictureBox1.Height + 15)

            'modul
            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)

            '4 radek
            'vystup - 1
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.Vysledek.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            'vystup - 2
            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            'vystup - 3
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            'vystup - 4
            e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y)

        Else
            '1 radek
            'modul
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)

            '2 radek
            'obrazek
            cElips = New Rectangle(X2, Y, PictureBox101.Width, PictureBox101.Height)
            ' Second-tab printout uses PictureBox101 with the same spacing as the first tab.
            e.Graphics.DrawImage(PictureBox101.Image, cElips)
            Y += (PictureBox101.Height + 15)

            'modul
            e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)

            '4 radek
            'vystup - 1
            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & InputBox101.Vysledek.Text & " " & InputBox101.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            'vystup - 2
            e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            'vystup - 3
            e.Graphics.DrawString(InputBox103.Popis.Text & ":   " & InputBox103.Vysledek.Text & " " & InputBox103.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            'vystup - 4
            e.Graphics.DrawString(InputBox104.Popis.Text & ":   " & InputBox104.Vysledek.Text & " " & InputBox104.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        End If
        '***************************************
        'vysek ****** 
        Pero = New Pen(Color.Black, 1)
        ' Footer rule 28 units above the bottom margin. The footer text starts 22 above it, so it
        ' sits 6 below the rule.
        e.Graphics.DrawLine(Pero, Rectikol.Left, Rectikol.Top + Rectikol.Height - 28, Rectikol.Width + Rectikol.Left, Rectikol.Top + Rectikol.Height - 28)
        Pero.Dispose()

        Sv = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, Rectikol.Width)
        ' Product name and version, left-aligned at the margin.
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, Rectikol.Left, Rectikol.Top + Rectikol.Height - 22)

        Sv = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, Rectikol.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, Rectikol.Width + Rectikol.Left - Sv.Width, Rectikol.Top + Rectikol.Height - 22)

        itm = itm + 1
        ' The job ends here with this single page.
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Returns a Graphics that draws directly into the Bitmap of the active tab's picture box, or
    ''' of PictureBox101 while StartModul is True. The caller owns the returned object and must
    ''' dispose it, as every band painter does. The image must be one that Graphics.FromImage
    ''' accepts.
    ''' </summary>
    Function GetGRaphicsObject() As Graphics
        If StartModul = False Then
            If TabControl1.SelectedTab.Name = "TabPage1" Then
                ' Získání objektu image
                Dim image As Bitmap
                image = PictureBox1.Image
                PictureBox1.Image = image
                ' Prvotní převedení image do grafického objektu 
                Dim gra As Graphics = Graphics.FromImage(image)
                Return gra
            Else
                Dim image As Bitmap
                image = PictureBox101.Image
                PictureBox101.Image = image
                ' Prvotní převedení image do grafického objektu 
                Dim gra As Graphics = Graphics.FromImage(image)
                Return gra
            End If
        Else
            ' Získání objektu image
            Dim image As Bitmap
            ' Start-up path: always PictureBox101, whatever tab is selected.
            image = PictureBox101.Image
            PictureBox101.Image = image
            ' Prvotní převedení image do grafického objektu 
            Dim gra As Graphics = Graphics.FromImage(image)
            Return gra
        End If
    End Function
    ''' <summary>
    ''' Paints the first digit band with its stored color on the active tab's picture, then
    ''' recomputes. It draws at x 73 on TabPage1 and x 88 on the other tab; every band is 7 wide and
    ''' 32 high from y 9. The calling button must set the color and value fields first, because this
    ''' method reads them.
    ''' </summary>
    Private Sub Prvni()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill01)
            graphiceObject.FillRectangle(FillSolidBrush, 73, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        Else
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill101)
            graphiceObject.FillRectangle(FillSolidBrush, 88, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        End If
        ' Recalculation runs even if only some bands have been chosen; unset fields are still 0.
        Vypocet()
    End Sub
    ''' <summary>
    ''' Second digit band: x 89 on TabPage1, x 100 on the other tab, then recomputes.
    ''' </summary>
    Private Sub Druhy()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill02)
            graphiceObject.FillRectangle(FillSolidBrush, 89, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        Else
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill102)
            graphiceObject.FillRectangle(FillSolidBrush, 100, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        End If
        Vypocet()
    End Sub
    ''' <summary>
    ''' Paints a fixed 14-wide silver band at x 69 on whatever surface GetGRaphicsObject returns. It
    ''' has no color field and does not recalculate.
    ''' </summary>
    Private Sub Treti()

        Dim graphiceObject As Graphics
        graphiceObject = GetGRaphicsObject()
        Dim FillSolidBrush As New SolidBrush(Stribrna)
        graphiceObject.FillRectangle(FillSolidBrush, 69, 9, 14, 32)
        FillSolidBrush.Dispose()
        graphiceObject.Dispose()
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Multiplier band: x 104 on TabPage1, x 112 on the other tab, then recomputes.
    ''' </summary>
    Private Sub Ctvrty()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill04)
            graphiceObject.FillRectangle(FillSolidBrush, 104, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        Else
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill104)
            graphiceObject.FillRectangle(FillSolidBrush, 112, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        End If
        Vypocet()
    End Sub
    ''' <summary>
    ''' Tolerance band: x 120 on TabPage1, x 124 on the other tab, then recomputes.
    ''' </summary>
    Private Sub Paty()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill05)
            graphiceObject.FillRectangle(FillSolidBrush, 120, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        Else
            Dim graphiceObject As Graphics
            graphiceObject = GetGRaphicsObject()
            Dim FillSolidBrush As New SolidBrush(Fill105)
            graphiceObject.FillRectangle(FillSolidBrush, 124, 9, 7, 32)
            FillSolidBrush.Dispose()
            graphiceObject.Dispose()
            Me.Invalidate()
        End If
        Vypocet()
    End Sub
    ''' <summary>
    ''' First-digit buttons Button1 to Button10 set p1 to 0–9 in the order black, brown, red,
    ''' orange, yellow, green, blue, violet, grey, white.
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
    ''' Second-digit buttons Button11 to Button20 use the same color-to-digit order for p2.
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
    ''' Multiplier buttons: black ×1, brown ×10, red ×100, orange ×1000, yellow ×10000, gold ×0.1,
    ''' silver ×0.01. With digits 4 and 7 and red, Vypocet gets 4700 / 1000 = 4.7 before unit
    ''' selection.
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
        Fill04 = Zlata
        p4 = 0.1
        Ctvrty()
    End Sub
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        Fill04 = Stribrna
        p4 = 0.01
        Ctvrty()
    End Sub

    ''' <summary>
    ''' TabPage1 tolerance buttons: black 20 %, gold 5 %, silver 10 %. The number feeds the min/max
    ''' calculation and the text is shown as is.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        Fill05 = Cerna
        p5 = 20
        pp5 = "±20%"
        Paty()
    End Sub
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        Fill05 = Zlata
        p5 = 5
        pp5 = "±5%"
        Paty()
    End Sub
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Fill05 = Stribrna
        p5 = 10
        pp5 = "±10%"
        Paty()
    End Sub

    ''' <summary>
    ''' Second-tab first-digit buttons mirror Button1 to Button10, writing p101 and Fill101.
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
    ''' Second-tab second-digit buttons mirror Button11 to Button20, writing p102 and Fill102.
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
    ''' Second-tab multiplier buttons use the same factors as Button31 to Button37.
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
    ''' <summary>
    ''' This gold handler differs from the others. Fill104 takes the color the second band had, the
    ''' second band is repainted gold, the fourth band is repainted with that earlier color, and
    ''' p104 becomes 0.1. p102 is left unchanged, so the digits used by Vypocet stay as selected,
    ''' and Vypocet runs twice, once per painter.
    ''' </summary>
    Private Sub Button136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button136.Click
        Fill104 = Fill102
        Fill102 = Zlata
        p104 = 0.1
        Druhy()
        Ctvrty()
    End Sub
    Private Sub Button137_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button137.Click
        Fill104 = Stribrna
        p104 = 0.01
        Ctvrty()
    End Sub
    ''' <summary>
    ''' Second-tab tolerance buttons: black 20, brown 1, red 2, orange 3, yellow 4, gold 5, silver
    ''' 10 percent.
    ''' </summary>
    Private Sub Button141_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button141.Click
        Fill105 = Cerna
        p105 = 20
        pp105 = "±20%"
        Paty()
    End Sub
    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        Fill105 = Hneda
        p105 = 1
        pp105 = "±1%"
        Paty()
    End Sub
    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button143.Click
        Fill105 = Cervena
        p105 = 2
        pp105 = "±2%"
        Paty()
    End Sub
    Private Sub Button144_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button144.Click
        Fill105 = Oranzova
        p105 = 3
        pp105 = "±3%"
        Paty()
    End Sub
    Private Sub Button145_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button145.Click
        Fill105 = Zluta
        p105 = 4
        pp105 = "±4%"
        Paty()
    End Sub
    Private Sub Button146_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button146.Click
        Fill105 = Zlata
        p105 = 5
        pp105 = "±5%"
        Paty()
    End Sub
    Private Sub Button147_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button147.Click
        Fill105 = Stribrna
        p105 = 10
        pp105 = "±10%"
        Paty()
    End Sub

    ''' <summary>
    ''' Every tab switch stores the new index so Modul_Load reopens the same tab. Index 0 is saved
    ''' as "0", the value Modul_Load tests for.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Prevody_BKCivka", "TabPage", e.TabPageIndex.ToString)
    End Sub
End Class
