''' <summary>
''' Computes the energy stored in a capacitor (E = ½·C·U²) or a coil (E = ½·L·I²), or solves that
''' formula for whichever quantity the user marks as unknown, and prints the inputs and result on
''' one page. Both tab pages follow the same flow. The radio-button handlers call RadioChanged to
''' relabel the boxes and rebuild their unit lists. The Validating handlers run the Kontrola range
''' checks and leave any message in each box's ErrorProvider, and Vypocet reads those messages
''' before it converts the inputs to base units and fills the result box. Modul_Load restores the
''' saved tab and radio choices and then calls RadioSet, while RadioChanged and TabControl1_Selected
''' write those choices back. Printing goes through PrintDocument1: BeginPrint fixes the margins and
''' column positions, then PrintPage draws the header, table and footer.
''' </summary>
Public Class Veliciny_Energie

    ''' <summary>
    ''' Printable width in page units, set in BeginPrint from the paper size minus the left and
    ''' right margins; in landscape it is taken from the paper height instead.
    ''' </summary>
    Private pageWidth As Integer    'rozmer strany u orientace na sirku

    ''' <summary>
    ''' Printable height, set in BeginPrint the same way: paper size minus the top and bottom
    ''' margins, with paper width and height swapped in landscape.
    ''' </summary>
    Private pageHeight As Integer   'rozmer sloupce u orientace na delku

    Private tLandscape As Boolean = True    'orientace strany

    Private MaxColums As Integer    'pocet sloupcu

    Private X As Integer    'X-ova souradnice pro tisk textu a obrazku

    Private X0, X01, X02 As Integer    'X-ova hodnota pro tisk textu a obrazku v sloupci 1

    ''' <summary>
    ''' X1 is the column for the printed group captions and equals the left margin once BeginPrint
    ''' has run.
    ''' </summary>
    Private X1, X11 As Integer    'X-ova hodnota tisku textu sloupce 1

    ''' <summary>
    ''' Column for the printed data rows; BeginPrint sets it 30 units right of X1, so the rows are
    ''' indented under their caption.
    ''' </summary>
    Private X2 As Integer   'X-ova hodnota pro tisk textu a obrazku v sloupci 3

    Private W0 As Integer   'sirka textu v sloupci 1

    Private W1 As Integer   ' s-ka textu sloupce 1

    Private W2 As Integer   ' s-ka textu sloupce 2

    ''' <summary>
    ''' Current vertical print position. PrintPage restarts it below the header on every page, then
    ''' advances it by itemFont.Height per row, adding 10 after a caption and 20 between the input
    ''' block and the result block.
    ''' </summary>
    Private Y As Integer

    ''' <summary>
    ''' Font of the printed page title. Its Height is also used to centre the title vertically
    ''' against the module icon, and its size comes from the shared VeliskostFontNadpis value.
    ''' </summary>
    Private tableFont As New System.Drawing.Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold) ' vychozi font nadpis soucastky

    ''' <summary>
    ''' Font for the printed group captions (input and result headings), drawn at column X1.
    ''' </summary>
    Private headerFont As New System.Drawing.Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)   'vychozi font nadpis sloupcu

    ''' <summary>
    ''' Font for the printed data rows and the footer. Its Height is also the line step after every
    ''' printed line, headings included.
    ''' </summary>
    Private itemFont As New System.Drawing.Font("Arial", 10)    'vychozi font vlastni text

    Private Korekce As Byte = 10    'Korekce mista na sirku pro tisk textu

    ''' <summary>
    ''' Printed-page counter, zeroed in BeginPrint and incremented once at the end of each PrintPage
    ''' call.
    ''' </summary>
    Private itm As Integer  'citac tisku

    ''' <summary>
    ''' Called from every radio button's CheckedChanged handler once that button becomes checked. It
    ''' works only on the tab that is selected at that moment. It clears that tab's inputs and
    ''' result, decides which two quantities are inputs and which is the result, and copies the
    ''' matching radio captions into the Popis labels. It then refills the unit combos and stores
    ''' the checked radio index under Action (capacitor tab) or Action2 (coil tab), so Modul_Load
    ''' can restore it.
    ''' </summary>
    Private Sub RadioChanged()  'Reset pri zmene volby
        Smazat() 'vymazani 

        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' The unit lists are emptied before refilling, so repeated switching never leaves
            ' duplicate entries. Only the two input boxes carry a combo; the result box shows its
            ' unit in the Jednotka label.
            InputBox1.JednotkaCombo.Items.Clear() ' vymaz ComboBox
            InputBox2.JednotkaCombo.Items.Clear() ' vymaz ComboBox
            ' Capacitance unknown: box 1 takes the voltage in plain volts (label, no combo), box 2
            ' takes the energy from pWs to MWs, and the result box shows capacitance. Index 4
            ' preselects Ws.
            If RadioButton1.Checked Then
                With InputBox1
                    .Popis.Text = RadioButton2.Text
                    .JednotkaCombo.Visible = False  'zneviditelni combobox
                    .Jednotka.Visible = True    ' ukaze label
                    .Jednotka.Text = "V"   'jednotka dle napeti
                End With
                With InputBox2
                    .Popis.Text = RadioButton3.Text
                    .JednotkaCombo.Visible = True 'zviditelni combobox
                    .Jednotka.Visible = False    'nastavi label na neviditelny
                    .JednotkaCombo.Items.Add("pWs")
                    .JednotkaCombo.Items.Add("nWs")
                    .JednotkaCombo.Items.Add("μWs")
                    .JednotkaCombo.Items.Add("mWs")
                    .JednotkaCombo.Items.Add("Ws")
                    .JednotkaCombo.Items.Add("KWs")
                    .JednotkaCombo.Items.Add("MWs")
                    .JednotkaCombo.SelectedIndex = 4
                End With
                With InputBox3
                    .Popis.Text = RadioButton1.Text
                    .Jednotka.Text = "pF"
                End With
                SaveSetting("Setting\Veliciny_Energie", "Action", "1") 'ulozeni vybraneho radio buttonu
            ElseIf RadioButton2.Checked Then
                With InputBox1
                    .Popis.Text = RadioButton1.Text
                    .JednotkaCombo.Visible = True  'zviditelni combobox
                    .Jednotka.Visible = False   ' skryje label
                    .JednotkaCombo.Items.Add("pF")
                    .JednotkaCombo.Items.Add("nF")
                    .JednotkaCombo.Items.Add("μF")
                    .JednotkaCombo.Items.Add("mF")
                    .JednotkaCombo.Items.Add("F")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox2
                    .Popis.Text = RadioButton3.Text
                    .JednotkaCombo.Visible = True  'zviditelni combobox
                    .Jednotka.Visible = False   ' skryje label
                    .JednotkaCombo.Items.Add("pWs")
                    .JednotkaCombo.Items.Add("nWs")
                    .JednotkaCombo.Items.Add("μWs")
                    .JednotkaCombo.Items.Add("mWs")
                    .JednotkaCombo.Items.Add("Ws")
                    .JednotkaCombo.Items.Add("KWs")
                    .JednotkaCombo.Items.Add("MWs")
                    .JednotkaCombo.SelectedIndex = 4
                End With
                With InputBox3
                    .Popis.Text = RadioButton2.Text
                    .Jednotka.Text = "V"    'labal 2 nastavi
                End With
                SaveSetting("Setting\Veliciny_Energie", "Action", "2") 'ulozeni vybraneho radio buttonu
            Else
                With InputBox1
                    .Popis.Text = RadioButton1.Text '3. label vlozeni textu
                    .JednotkaCombo.Visible = True  'zviditelni combobox
                    .Jednotka.Visible = False   ' skryje label
                    .JednotkaCombo.Items.Add("pF")
                    .JednotkaCombo.Items.Add("nF")
                    .JednotkaCombo.Items.Add("μF")
                    .JednotkaCombo.Items.Add("mF")
                    .JednotkaCombo.Items.Add("F")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox2
                    .Popis.Text = RadioButton2.Text
                    .JednotkaCombo.Visible = False 'zneviditelni combobox
                    .Jednotka.Visible = True    'zobrazi label
                    .Jednotka.Text = "V"   'labal 2 nastavi
                End With
                With InputBox3
                    .Popis.Text = RadioButton3.Text
                    .Jednotka.Text = "Ws"
                End With
                SaveSetting("Setting\Veliciny_Energie", "Action", "3") 'ulozeni vybraneho radio buttonu
            End If
        Else
            ' Coil tab: the same three cases built from inductance (μH or mH), current (μA, mA or
            ' A) and energy. Here both input boxes always show their combos, as set in Modul_Load.
            InputBox101.JednotkaCombo.Items.Clear() ' vymaz ComboBox
            InputBox102.JednotkaCombo.Items.Clear() ' vymaz ComboBox

            ' Inductance unknown: box 101 takes current with A preselected (index 2), box 102
            ' takes energy with Ws preselected, and the result starts labelled μH.
            If RadioButton101.Checked Then
                With InputBox101
                    .Popis.Text = RadioButton102.Text
                    .JednotkaCombo.Items.Add("μA")
                    .JednotkaCombo.Items.Add("mA")
                    .JednotkaCombo.Items.Add("A")
                    .JednotkaCombo.SelectedIndex = 2 ' vychozi hodnota jednotky
                End With
                With InputBox102
                    .Popis.Text = RadioButton103.Text
                    .JednotkaCombo.Items.Add("pWs")
                    .JednotkaCombo.Items.Add("nWs")
                    .JednotkaCombo.Items.Add("μWs")
                    .JednotkaCombo.Items.Add("mWs")
                    .JednotkaCombo.Items.Add("Ws")
                    .JednotkaCombo.Items.Add("KWs")
                    .JednotkaCombo.Items.Add("MWs")
                    .JednotkaCombo.SelectedIndex = 4
                End With
                With InputBox103
                    .Popis.Text = RadioButton101.Text
                    .Jednotka.Text = "μH"
                End With
                SaveSetting("Setting\Veliciny_Energie", "Action2", "1") 'ulozeni vybraneho radio buttonu
            ElseIf RadioButton102.Checked Then
                With InputBox101
                    .Popis.Text = RadioButton101.Text
                    .JednotkaCombo.Items.Add("μH")
                    .JednotkaCombo.Items.Add("mH")
                    .JednotkaCombo.SelectedIndex = 0 ' vychozi hodnota jednotky
                End With
                With InputBox102
                    .Popis.Text = RadioButton103.Text
                    .JednotkaCombo.Visible = True
                    .Jednotka.Visible = False
                    .JednotkaCombo.Items.Add("pWs")
                    .JednotkaCombo.Items.Add("nWs")
                    .JednotkaCombo.Items.Add("μWs")
                    .JednotkaCombo.Items.Add("mWs")
                    .JednotkaCombo.Items.Add("Ws")
                    .JednotkaCombo.Items.Add("KWs")
                    .JednotkaCombo.Items.Add("MWs")
                    .JednotkaCombo.SelectedIndex = 4
                End With
                With InputBox103
                    .Popis.Text = RadioButton102.Text
                    .Jednotka.Text = "A"
                End With
                SaveSetting("Setting\Veliciny_Energie", "Action2", "2") 'ulozeni vybraneho radio buttonu
            Else
                With InputBox101
                    .Popis.Text = RadioButton101.Text
                    .JednotkaCombo.Items.Add("μH")
                    .JednotkaCombo.Items.Add("mH")
                    .JednotkaCombo.SelectedIndex = 0
                End With
                With InputBox102
                    .Popis.Text = RadioButton102.Text
                    .JednotkaCombo.Items.Add("μA")
                    .JednotkaCombo.Items.Add("mA")
                    .JednotkaCombo.Items.Add("A")
                    .JednotkaCombo.SelectedIndex = 2
                End With
                With InputBox103
                    .Popis.Text = RadioButton103.Text
                    .Jednotka.Text = "Ws"
                End With
                SaveSetting("Setting\Veliciny_Energie", "Action2", "3") 'ulozeni vybraneho radio buttonu
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called once from Modul_Load after the saved radio buttons have been checked. It builds the
    ''' same captions and unit lists as RadioChanged, but for both tabs in one pass whichever tab is
    ''' showing, and it writes no settings. The Kontrola functions and Vypocet read units by combo
    ''' index, so these lists must stay in the same order as in RadioChanged.
    ''' </summary>
    Private Sub RadioSet()  'Nastaveni voleb pri nacteni formulare
        ' Smazat clears only the tab that is currently selected; the boxes on the other tab are
        ' not emptied here.
        Smazat() 'vymazani 
        InputBox1.JednotkaCombo.Items.Clear() ' vymaz ComboBox
        InputBox2.JednotkaCombo.Items.Clear() ' vymaz ComboBox
        If RadioButton1.Checked Then
            With InputBox1
                .Popis.Text = RadioButton2.Text
                .JednotkaCombo.Visible = False  'zneviditelni combobox
                .Jednotka.Visible = True    ' ukaze label
                .Jednotka.Text = "V"   'jednotka dle napeti
            End With
            With InputBox2
                .Popis.Text = RadioButton3.Text
                .JednotkaCombo.Visible = True 'zviditelni combobox
                .Jednotka.Visible = False    'nastavi label na neviditelny
                .JednotkaCombo.Items.Add("pWs")
                .JednotkaCombo.Items.Add("nWs")
                .JednotkaCombo.Items.Add("μWs")
                .JednotkaCombo.Items.Add("mWs")
                .JednotkaCombo.Items.Add("Ws")
                .JednotkaCombo.Items.Add("KWs")
                .JednotkaCombo.Items.Add("MWs")
                .JednotkaCombo.SelectedIndex = 4
            End With
            With InputBox3
                .Popis.Text = RadioButton1.Text
                .Jednotka.Text = "pF"
            End With
        ElseIf RadioButton2.Checked Then
            With InputBox1
                .Popis.Text = RadioButton1.Text
                .JednotkaCombo.Visible = True  'zviditelni combobox
                .Jednotka.Visible = False   ' skryje label
                .JednotkaCombo.Items.Add("pF")
                .JednotkaCombo.Items.Add("nF")
                .JednotkaCombo.Items.Add("μF")
                .JednotkaCombo.Items.Add("mF")
                .JednotkaCombo.Items.Add("F")
                .JednotkaCombo.SelectedIndex = 0
            End With
            With InputBox2
                .Popis.Text = RadioButton3.Text
                .JednotkaCombo.Visible = True  'zviditelni combobox
                .Jednotka.Visible = False   ' skryje label
                .JednotkaCombo.Items.Add("pWs")
                .JednotkaCombo.Items.Add("nWs")
                .JednotkaCombo.Items.Add("μWs")
                .JednotkaCombo.Items.Add("mWs")
                .JednotkaCombo.Items.Add("Ws")
                .JednotkaCombo.Items.Add("KWs")
                .JednotkaCombo.Items.Add("MWs")
                .JednotkaCombo.SelectedIndex = 4
            End With
            With InputBox3
                .Popis.Text = RadioButton2.Text
                .Jednotka.Text = "V"    'labal 2 nastavi
            End With
        Else
            With InputBox1
                .Popis.Text = RadioButton1.Text '3. label vlozeni textu
                .JednotkaCombo.Visible = True  'zviditelni combobox
                .Jednotka.Visible = False   ' skryje label
                .JednotkaCombo.Items.Add("pF")
                .JednotkaCombo.Items.Add("nF")
                .JednotkaCombo.Items.Add("μF")
                .JednotkaCombo.Items.Add("mF")
                .JednotkaCombo.Items.Add("F")
                .JednotkaCombo.SelectedIndex = 0
            End With
            With InputBox2
                .Popis.Text = RadioButton2.Text
                .JednotkaCombo.Visible = False 'zneviditelni combobox
                .Jednotka.Visible = True    'zobrazi label
                .Jednotka.Text = "V"   'labal 2 nastavi
            End With
            With InputBox3
                .Popis.Text = RadioButton3.Text
                .Jednotka.Text = "Ws"
            End With
        End If

        InputBox101.JednotkaCombo.Items.Clear() ' vymaz ComboBox
        InputBox102.JednotkaCombo.Items.Clear() ' vymaz ComboBox

        If RadioButton101.Checked Then
            With InputBox101
                .Popis.Text = RadioButton102.Text
                .JednotkaCombo.Items.Add("μA")
                .JednotkaCombo.Items.Add("mA")
                .JednotkaCombo.Items.Add("A")
                .JednotkaCombo.SelectedIndex = 2 ' vychozi hodnota jednotky
            End With
            With InputBox102
                .Popis.Text = RadioButton103.Text
                .JednotkaCombo.Items.Add("pWs")
                .JednotkaCombo.Items.Add("nWs")
                .JednotkaCombo.Items.Add("μWs")
                .JednotkaCombo.Items.Add("mWs")
                .JednotkaCombo.Items.Add("Ws")
                .JednotkaCombo.Items.Add("KWs")
                .JednotkaCombo.Items.Add("MWs")
                .JednotkaCombo.SelectedIndex = 4
            End With
            With InputBox103
                .Popis.Text = RadioButton101.Text
                .Jednotka.Text = "μH"
            End With
        ElseIf RadioButton102.Checked Then
            With InputBox101
                .Popis.Text = RadioButton101.Text
                .JednotkaCombo.Items.Add("μH")
                .JednotkaCombo.Items.Add("mH")
                .JednotkaCombo.SelectedIndex = 0 ' vychozi hodnota jednotky
            End With
            With InputBox102
                .Popis.Text = RadioButton103.Text
                .JednotkaCombo.Visible = True
                .Jednotka.Visible = False
                .JednotkaCombo.Items.Add("pWs")
                .JednotkaCombo.Items.Add("nWs")
                .JednotkaCombo.Items.Add("μWs")
                .JednotkaCombo.Items.Add("mWs")
                .JednotkaCombo.Items.Add("Ws")
                .JednotkaCombo.Items.Add("KWs")
                .JednotkaCombo.Items.Add("MWs")
                .JednotkaCombo.SelectedIndex = 4
            End With
            With InputBox103
                .Popis.Text = RadioButton102.Text
                .Jednotka.Text = "A"
            End With
        Else
            With InputBox101
                .Popis.Text = RadioButton101.Text
                .JednotkaCombo.Items.Add("μH")
                .JednotkaCombo.Items.Add("mH")
                .JednotkaCombo.SelectedIndex = 0
            End With
            With InputBox102
                .Popis.Text = RadioButton102.Text
                .JednotkaCombo.Items.Add("μA")
                .JednotkaCombo.Items.Add("mA")
                .JednotkaCombo.Items.Add("A")
                .JednotkaCombo.SelectedIndex = 2
            End With
            With InputBox103
                .Popis.Text = RadioButton103.Text
                .Jednotka.Text = "Ws"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Range check for box 1, whose meaning depends on the capacitor-tab radio buttons. With
    ''' capacitance unknown it holds a voltage of 1 to 999 V; otherwise it holds a capacitance that
    ''' is scaled to farads by the combo index and must lie between 1 pF and 9 F. A valid value
    ''' returns True and leaves StrError untouched; an invalid one puts the translated range message
    ''' in StrError and returns False.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean 'Kontrola rozsevu hodnot InputBoxu
        Dim LngAppl As String = Language & "/Global/" ' jazyk aplikace

        ' An empty box passes, so a cleared box carries no error. Vypocet separately refuses to
        ' calculate while either input is empty.
        If RN.Length = 0 Then Return True 'odchytnuti volneho retezce

        If RadioButton1.Checked Then
            Try
                ' RN is text, so this comparison converts it to a number. Text that is not a
                ' number throws, and the Catch reports the same range message, so non-numeric
                ' input is treated as out of range.
                If RN < 1 Or RN > 999 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
            End Try
        Else
            Try
                ' RN is replaced by the value in farads, stored back as text and converted again
                ' for the comparison. Index 4 (F) matches no branch, so the typed number is
                ' compared as farads directly. Example: 470 with nF gives 4.7E-07 F, which lies
                ' inside 1E-12 to 9.
                If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox1.TextBox.Text * 0.000000000001 'pF

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox1.TextBox.Text * 0.000000001 'nF

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox1.TextBox.Text * 0.000001 'uF

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox1.TextBox.Text * 0.001 'mF

                End If


                ' The limits are in base units: 1E-12 F is 1 pF, and 9 F matches the 9 F in the
                ' message.
                If RN < 1 * 10 ^ -12 Or RN > 9 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 1 pF; 9 F"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 1 pF; 9 F"
                Return False
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs when focus leaves box 1. A failing value puts its message in the box's ErrorProvider
    ''' and sends focus back to the text box; a passing value clears the message. Vypocet reads the
    ''' same ErrorProvider before calculating, so a message left here blocks the calculation.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim Msg As String 'zprava z funkce 
        'Pokud zadaná hodnota není platná
        If KontrolaInputBox1(InputBox1.TextBox.Text, Msg) = False Then
            'Zobrazení chybové hlášky
            InputBox1.ErrorProvider.SetError(Me.InputBox1.TextBox, Msg)
            Me.InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(Me.InputBox1.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Range check for box 2. With energy unknown it holds a voltage of 1 to 999 V. In the other
    ''' two capacitor cases it holds energy, scaled to watt-seconds by the combo index and accepted
    ''' from 0.5 pWs to 4.5 MWs.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean 'Kontrola rozsevu hodnot InputBoxu
        Dim LngAppl As String = Language & "/Global/" ' jazyk aplikace

        If RN.Length = 0 Then Return True 'odchytnuti volneho retezce

        If RadioButton3.Checked = False Then
            Try
                ' Index 4 (Ws) has no branch because its factor is 1; every other index rescales.
                ' Example: 3 with kWs (index 5) gives 3000 Ws and passes, while 5 with MWs gives
                ' 5E6 Ws and is rejected.
                If InputBox2.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox2.TextBox.Text * 0.000000000001 'pWs

                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox2.TextBox.Text * 0.000000001 'nWs

                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox2.TextBox.Text * 0.000001 'uWs

                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox2.TextBox.Text * 0.001 'mWs

                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 5 Then
                    RN = InputBox2.TextBox.Text * 1000 'kWs

                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 6 Then
                    RN = InputBox2.TextBox.Text * 1000000 'MWs

                End If

                ' 5E-13 Ws is 0.5 pWs and 4.5E6 Ws is 4.5 MWs, the same bounds as the message
                ' text.
                If RN < 5 * 10 ^ -13 Or RN > 4.5 * 10 ^ 6 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 0,5 pWs; 4,5 MWs"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 0,5 pWs; 4,5 MWs"
                Return False
            End Try
        Else
            Try
                ' Here box 2 is a voltage without a combo, so the typed number is compared as
                ' volts; non-numeric text throws and lands in the Catch.
                If RN < 1 Or RN > 999 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Same pattern as InputBox1_Validating: sets or clears the ErrorProvider message that Vypocet
    ''' checks before calculating.
    ''' </summary>
    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim Msg As String 'zprava z funkce 
        'Pokud zadaná hodnota není platná
        If KontrolaInputBox2(InputBox2.TextBox.Text, Msg) = False Then
            'Zobrazení chybové hlášky
            InputBox2.ErrorProvider.SetError(Me.InputBox2.TextBox, Msg)
            Me.InputBox2.TextBox.Focus()
        Else
            InputBox2.ErrorProvider.SetError(Me.InputBox2.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Range check for box 101 on the coil tab. With inductance unknown it holds current (1 μA to
    ''' 999 A); otherwise it holds inductance (1 μH to 99 mH). The combo index picks the scale
    ''' factor.
    ''' </summary>
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean 'Kontrola rozsevu hodnot InputBoxu
        Dim LngAppl As String = Language & "/Global/" ' jazyk aplikace

        If RN.Length = 0 Then Return True 'odchytnuti volneho retezce

        If RadioButton101.Checked Then
            Try
                ' Current: μA and mA are rescaled, while A (index 2) matches no branch and is
                ' compared as typed. Example: 250 with mA gives 0.25 A and passes.
                If InputBox101.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox101.TextBox.Text * 0.000001 'uA

                ElseIf InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox101.TextBox.Text * 0.001 'mA

                End If

                If RN < 0.000001 Or RN > 999 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μA; 999 A"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μA; 999 A"
                Return False
            End Try
        Else

            Try
                ' Inductance: only μH (index 0) and mH (index 1) are listed. Example: 99 with mH
                ' becomes 0.099 H, exactly the upper limit, and 100 mH is rejected.
                If InputBox101.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox101.TextBox.Text * 0.000001 'uH

                ElseIf InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox101.TextBox.Text * 0.001 'mH

                End If

                If RN < 0.000001 Or RN > 0.099 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
                Return False
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Same pattern as the other Validating handlers: sets or clears the ErrorProvider message for
    ''' box 101, and Vypocet reads it before the coil calculation.
    ''' </summary>
    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim Msg As String 'zprava z funkce 
        'Pokud zadaná hodnota není platná
        If KontrolaInputBox101(InputBox101.TextBox.Text, Msg) = False Then
            'Zobrazení chybové hlášky
            InputBox101.ErrorProvider.SetError(Me.InputBox101.TextBox, Msg)
            Me.InputBox101.TextBox.Focus()
        Else
            InputBox101.ErrorProvider.SetError(Me.InputBox101.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Range check for box 102. With energy unknown it holds current (μA, mA or A, from 1 μA to 999
    ''' A). Otherwise it holds energy from 0.5 pWs to 4.5 MWs, scaled the same way as box 2.
    ''' </summary>
    Private Function KontrolaInputBox102(ByVal RN As String, ByRef StrError As String) As Boolean 'Kontrola rozsevu hodnot InputBoxu
        Dim LngAppl As String = Language & "/Global/" ' jazyk aplikace

        If RN.Length = 0 Then Return True 'odchytnuti volneho retezce

        If RadioButton103.Checked = False Then
            Try
                If InputBox102.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox102.TextBox.Text * 0.000000000001 'pWs

                ElseIf InputBox102.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox102.TextBox.Text * 0.000000001 'nWs

                ElseIf InputBox102.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox102.TextBox.Text * 0.000001 'uWs

                ElseIf InputBox102.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox102.TextBox.Text * 0.001 'mWs

                ElseIf InputBox102.JednotkaCombo.SelectedIndex = 5 Then
                    RN = InputBox102.TextBox.Text * 1000 'kWs

                ElseIf InputBox102.JednotkaCombo.SelectedIndex = 6 Then
                    RN = InputBox102.TextBox.Text * 1000000 'MWs

                End If

                If RN < 5 * 10 ^ -13 Or RN > 4.5 * 10 ^ 6 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 0,5 pWs; 4,5 MWs"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max") & ": 0,5 pWs; 4,5 MWs"
                Return False
            End Try
        Else
            ' A (index 2) keeps the typed number, since its factor is 1.
            Try
                If InputBox102.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox102.TextBox.Text * 0.000001 'uA

                ElseIf InputBox102.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox102.TextBox.Text * 0.001 'mA

                End If

                If RN < 0.000001 Or RN > 999 Then
                    StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μA; 999 A"
                    Return False
                End If
            Catch
                StrError = Translate(LngAppl & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μA; 999 A"
                Return False
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Same pattern as the other Validating handlers, for box 102.
    ''' </summary>
    Private Sub InputBox102_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating
        Dim Msg As String 'zprava z funkce 
        'Pokud zadaná hodnota není platná
        If KontrolaInputBox102(InputBox102.TextBox.Text, Msg) = False Then
            'Zobrazení chybové hlášky
            InputBox102.ErrorProvider.SetError(Me.InputBox102.TextBox, Msg)
            Me.InputBox102.TextBox.Focus()
        Else
            InputBox102.ErrorProvider.SetError(Me.InputBox102.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clears the two inputs and the result on the selected tab only, and ends with focus on that
    ''' tab's first input box. RadioChanged calls it on every radio switch, so changing the unknown
    ''' always discards the previous numbers.
    ''' </summary>
    Public Sub Smazat() ' vymazani
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' smaze text
            InputBox1.Focus()
            InputBox1.TextBox.Text = String.Empty
            InputBox2.TextBox.Text = String.Empty
            InputBox3.Vysledek.Text = String.Empty

            Panel2.Focus()
            InputBox1.Focus()
        Else
            InputBox101.Focus()
            InputBox101.TextBox.Text = String.Empty
            InputBox102.TextBox.Text = String.Empty
            InputBox103.Vysledek.Text = String.Empty

            Panel102.Focus()
            InputBox101.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Calculates the unknown on the selected tab. It refuses to run while either input box still
    ''' shows a validation message, silently returns if either input is empty, and converts the
    ''' inputs to base units (F, V, Ws, H, A) using the combo index as the prefix. It then applies
    ''' the formula for the checked radio button and writes the number and unit into the result box.
    ''' Any exception from text conversion or arithmetic goes to StandardChyba instead of escaping
    ''' the form.
    ''' </summary>
    Public Sub Vypocet()
        Dim LngAppl As String = Language & "/Global/" ' jazyk aplikace

        If TabControl1.SelectedTab.Name = "TabPage1" Then
            'kontrola vstupnich hodnot a ueziti cisla pro vypocet
            If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or _
            InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Then
                ' A message left by a Validating handler stops the calculation; the user sees a
                ' translated error dialog and the result box is left unchanged.
                MessageBox.Show(Translate(LngAppl & "Info02", "Oprav všechny chyby") & ".", _
                Translate(LngAppl & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'kontrola zda uzivatel vyplnil povinne pole
            If InputBox1.TextBox.Text = String.Empty Or _
            InputBox2.TextBox.Text = String.Empty Then Exit Sub

            ' Prev(0) holds the first input and Prev(1) the second, both in base units. Both start
            ' at 0, so a combo index that matches no branch leaves its slot at 0.
            Dim Prev(1) As Double

            Try
                'prevod jednotek na zaklad
                If RadioButton1.Checked Then
                    ' Capacitance unknown: only the energy needs a prefix, because the voltage in
                    ' box 1 has no unit combo and is read as plain volts.
                    If InputBox2.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.000000000001 'pWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.000000001 'nWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.000001 'uWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 3 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.001 'mWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 4 Then
                        Prev(1) = InputBox2.TextBox.Text * 1

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 5 Then
                        Prev(1) = InputBox2.TextBox.Text * 1000 'kWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 6 Then
                        Prev(1) = InputBox2.TextBox.Text * 1000000 'MWs

                    End If

                    ' C = 2E/U². Example: 1 Ws and 10 V give 2 · 1 / 10² = 0.02 F.
                    Dim Vypocti As Double = (Prev(1) / (InputBox1.TextBox.Text) ^ 2) * 2
                    ' Jed and Dist go to PrevJednotek with the value, and the Zaklad it leaves
                    ' selects the label below: 0 pF, 1 nF, 2 μF, 3 mF, anything else F. The number
                    ' shown is whatever Vypocti holds once PrevJednotek returns.
                    Dim Jed As Byte = 0
                    Dim Dist As Byte = 4
                    Dim Zaklad As String = String.Empty


                    'provest korekci
                    PrevJednotek(Vypocti, Zaklad, Jed, Dist)

                    'vypis hodnot formatovane vysledne cislo
                    InputBox3.Vysledek.Text = Format(Vypocti, Desetiny)

                    'vypis hodnot do vysledne hodnoty
                    If Zaklad = 0 Then
                        InputBox3.Jednotka.Text = "pF"
                    ElseIf Zaklad = 1 Then
                        InputBox3.Jednotka.Text = "nF"
                    ElseIf Zaklad = 2 Then
                        InputBox3.Jednotka.Text = "μF"
                    ElseIf Zaklad = 3 Then
                        InputBox3.Jednotka.Text = "mF"
                    Else
                        InputBox3.Jednotka.Text = "F"
                    End If
                ElseIf RadioButton2.Checked Then
                    ' Voltage unknown: both the capacitance and the energy are rescaled. The
                    ' result is not passed to PrevJednotek, so it is shown in volts under the
                    ' label set by RadioChanged.
                    If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.000000000001 'pF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.000000001 'nF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.000001 'uF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.001 'mF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 4 Then
                        Prev(0) = InputBox1.TextBox.Text * 1 ' F
                    End If

                    ' Energy into watt-seconds; after this U = √(E / (½·C)) is taken. Example: 100
                    ' μF and 0.5 Ws give √(0.5 / 0.00005) = 100 V.
                    If InputBox2.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.000000000001 'pWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.000000001 'nWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.000001 'uWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 3 Then
                        Prev(1) = InputBox2.TextBox.Text * 0.001 'mWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 4 Then
                        Prev(1) = InputBox2.TextBox.Text * 1 'Ws

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 5 Then
                        Prev(1) = InputBox2.TextBox.Text * 1000 'kWs

                    ElseIf InputBox2.JednotkaCombo.SelectedIndex = 6 Then
                        Prev(1) = InputBox2.TextBox.Text * 1000000 'MWs
                    End If

                    'vypoct
                    Dim Vypocti As Double = Math.Sqrt(Prev(1) / (0.5 * Prev(0)))

                    'vypis hodnot formatovane vysledne cislo
                    InputBox3.Vysledek.Text = Format(Vypocti, Desetiny)
                ElseIf RadioButton3.Checked Then
                    ' Energy unknown: only the capacitance needs a prefix, because the voltage in
                    ' box 2 is plain volts and is squared directly.
                    If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.000000000001 'pF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.000000001 'nF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.000001 'uF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                        Prev(0) = InputBox1.TextBox.Text * 0.001 'mF

                    ElseIf InputBox1.JednotkaCombo.SelectedIndex = 4 Then
                        Prev(0) = InputBox1.TextBox.Text * 1 ' F
                    End If

                    ' E = ½·C·U². Example: 100 μF at 100 V gives 0.5 · 0.0001 · 10000 = 0.5 Ws.
                    Dim Vypocti As Double = (0.5 * Prev(0) * ((InputBox2.TextBox.Text ^ 2)))
                    ' With Jed 0 and Dist 6, the Zaklad returned is mapped below from 0 (pWs)
                    ' through 5 (KWs); every other value shows MWs.
                    Dim Jed As Byte = 0
                    Dim Dist As Byte = 6
                    Dim Zaklad As String = String.Empty

                    'provest korekci
                    PrevJednotek(Vypocti, Zaklad, Jed, Dist)

                    'vypis hodnot formatovane vysledne cislo
                    InputBox3.Vysledek.Text = Format(Vypocti, Desetiny)

                    'vypis hodnot do vysledne hodnoty
                    If Zaklad = 0 Then
                        InputBox3.Jednotka.Text = "pWs"
                    ElseIf Zaklad = 1 Then
                        InputBox3.Jednotka.Text = "nWs"
                    ElseIf Zaklad = 2 Then
                        InputBox3.Jednotka.Text = "μWs"
                    ElseIf Zaklad = 3 Then
                        InputBox3.Jednotka.Text = "mWs"
                    ElseIf Zaklad = 4 Then
                        InputBox3.Jednotka.Text = "Ws"
                    ElseIf Zaklad = 5 Then
                        InputBox3.Jednotka.Text = "KWs"
                    Else
                        InputBox3.Jednotka.Text = "MWs"
                    End If
                End If
            Catch ex As Exception
                'pokud sel vypocet
                StandardChyba()
            End Try
        Else
            'kontrola vstupnich hodnot a ueziti cisla pro vypocet
            If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Or _
            InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> "" Then
                ' Same guard as on the capacitor tab: a validation message on either coil input
                ' blocks the calculation with an error dialog.
                MessageBox.Show(Translate(LngAppl & "Info02", "Oprav všechny chyby") & ".", _
                Translate(LngAppl & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'kontrola zda uzivatel vyplnil povinne pole
            If InputBox101.TextBox.Text = String.Empty Or _
            InputBox102.TextBox.Text = String.Empty Then Exit Sub

            ' Prev(0) is box 101 and Prev(1) is box 102, both in base units and starting at 0.
            Dim Prev(1) As Double

            Try
                'prevod jednotek na zaklad
                If RadioButton101.Checked Then
                    ' Inductance unknown: box 101 is current (μA, mA or A) and box 102 is energy.
                    If InputBox101.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(0) = InputBox101.TextBox.Text * 0.000001 'uA

                    ElseIf InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(0) = InputBox101.TextBox.Text * 0.001 'mA
                    ElseIf InputBox101.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(0) = InputBox101.TextBox.Text * 1 'A
                    End If

                    If InputBox102.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.000000000001 'pWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.000000001 'nWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.000001 'uWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 3 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.001 'mWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 4 Then
                        Prev(1) = InputBox102.TextBox.Text * 1

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 5 Then
                        Prev(1) = InputBox102.TextBox.Text * 1000 'kWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 6 Then
                        Prev(1) = InputBox102.TextBox.Text * 1000000 'MWs

                    End If

                    ' L = 2E/I². Example: 1 mWs and 100 mA give 2 · 0.001 / 0.1² = 0.2 H.
                    Dim Vypocti As Double = (Prev(1) / ((Prev(0)) ^ 2)) * 2
                    ' Jed is 2 here, and the labels below only tell apart Zaklad 2 (μH) and 3
                    ' (mH); every other value shows H.
                    Dim Jed As Byte = 2
                    Dim Dist As Byte = 4
                    Dim Zaklad As String = String.Empty


                    'provest korekci
                    PrevJednotek(Vypocti, Zaklad, Jed, Dist)

                    'vypis hodnot formatovane vysledne cislo
                    InputBox103.Vysledek.Text = Format(Vypocti, Desetiny)

                    'vypis hodnot do vysledne hodnoty
                    If Zaklad = 2 Then
                        InputBox103.Jednotka.Text = "μH"
                    ElseIf Zaklad = 3 Then
                        InputBox103.Jednotka.Text = "mH"
                    Else
                        InputBox103.Jednotka.Text = "H"
                    End If
                ElseIf RadioButton102.Checked Then
                    ' Current unknown: box 101 is inductance with only μH and mH, and box 102 is
                    ' energy.
                    If InputBox101.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(0) = InputBox101.TextBox.Text * 0.000001 'uH

                    ElseIf InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(0) = InputBox101.TextBox.Text * 0.001 'mH

                    End If

                    If InputBox102.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.000000000001 'pWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.000000001 'nWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.000001 'uWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 3 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.001 'mWs

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 4 Then
                        Prev(1) = InputBox102.TextBox.Text * 1 'Ws

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 5 Then
                        Prev(1) = InputBox102.TextBox.Text * 1000 'kWs
                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 6 Then
                        Prev(1) = InputBox102.TextBox.Text * 1000000 'MWs
                    End If

                    'vypoct
                    Dim Vypocti As Double = Math.Sqrt(Prev(1) / (0.5 * Prev(0)))
                    ' I = √(E / (½·L)) has just been computed. Example: 10 mH and 0.5 mWs give
                    ' √(0.0005 / 0.005) ≈ 0.316 A. The value is then rescaled and labelled μA for
                    ' Zaklad 2, mA for 3 and A otherwise.
                    Dim Jed As Byte = 2
                    Dim Dist As Byte = 4
                    Dim Zaklad As String = String.Empty

                    'provest korekci
                    PrevJednotek(Vypocti, Zaklad, Jed, Dist)

                    'vypis hodnot formatovane vysledne cislo
                    InputBox103.Vysledek.Text = Format(Vypocti, Desetiny)

                    'vypis hodnot do vysledne hodnoty
                    If Zaklad = 2 Then
                        InputBox103.Jednotka.Text = "μA"
                    ElseIf Zaklad = 3 Then
                        InputBox103.Jednotka.Text = "mA"
                    Else
                        InputBox103.Jednotka.Text = "A"
                    End If
                ElseIf RadioButton103.Checked Then
                    ' Energy unknown: box 101 is inductance (μH or mH) and box 102 is current with
                    ' three prefixes.
                    If InputBox101.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(0) = InputBox101.TextBox.Text * 0.000001 'uH

                    ElseIf InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(0) = InputBox101.TextBox.Text * 0.001 'mH

                    End If

                    If InputBox102.JednotkaCombo.SelectedIndex = 0 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.000001 'uA

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 1 Then
                        Prev(1) = InputBox102.TextBox.Text * 0.001 'mA

                    ElseIf InputBox102.JednotkaCombo.SelectedIndex = 2 Then
                        Prev(1) = InputBox102.TextBox.Text * 1 'A
                    End If

                    ' E = ½·L·I². Example: 10 mH at 2 A gives 0.5 · 0.01 · 4 = 0.02 Ws. Jed 0 and
                    ' Dist 6 produce the same seven energy labels as the capacitor case.
                    Dim Vypocti As Double = (0.5 * Prev(0) * ((Prev(1) ^ 2)))
                    Dim Jed As Byte = 0
                    Dim Dist As Byte = 6
                    Dim Zaklad As String = String.Empty

                    'provest korekci
                    PrevJednotek(Vypocti, Zaklad, Jed, Dist)

                    'vypis hodnot formatovane vysledne cislo
                    InputBox103.Vysledek.Text = Format(Vypocti, Desetiny)

                    'vypis hodnot do vysledne hodnoty
                    If Zaklad = 0 Then
                        InputBox103.Jednotka.Text = "pWs"
                    ElseIf Zaklad = 1 Then
                        InputBox103.Jednotka.Text = "nWs"
                    ElseIf Zaklad = 2 Then
                        InputBox103.Jednotka.Text = "μWs"
                    ElseIf Zaklad = 3 Then
                        InputBox103.Jednotka.Text = "mWs"
                    ElseIf Zaklad = 4 Then
                        InputBox103.Jednotka.Text = "Ws"
                    ElseIf Zaklad = 5 Then
                        InputBox103.Jednotka.Text = "KWs"
                    Else
                        InputBox103.Jednotka.Text = "MWs"
                    End If
                End If
            Catch ex As Exception
                'pokud sel vypocet
                StandardChyba()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows PrintDocument1 in a maximised, anti-aliased preview window, which runs the same
    ''' BeginPrint and PrintPage handlers as a real print. The dialog is disposed in Finally whether
    ''' or not showing it failed.
    ''' </summary>
    Public Sub TiskNahled() 'zobrazeni nahledu vytisknuti
        Dim dlg As New PrintPreviewDialog
        Try
            dlg.UseAntiAlias = True ' vyhlazeni
            dlg.Document = PrintDocument1 ' vykresleni tební, z které se vykresluje tisk
            dlg.WindowState = FormWindowState.Maximized 'zvetseni okna na cele obrazovce
            dlg.ShowDialog() 'zobrazeni modalniho okna
        Catch
            StandardChyba()
        Finally
            dlg.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints PrintDocument1 with its current settings and no dialog; any failure is passed to
    ''' StandardChyba.
    ''' </summary>
    Public Sub Tisk() ' Tisk
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user choose a printer and its settings first; printing happens only when the dialog
    ''' returns OK.
    ''' </summary>
    Public Sub TiskMenu() ' menu tisku
        Try
            PrintDialog1.ShowHelp = True 'zobrazi napovedu
            PrintDialog1.Document = Me.PrintDocument1
            Dim r As DialogResult = PrintDialog1.ShowDialog 'Zobrazeni dialogoveho okna
            If r = DialogResult.OK Then 'Pokud je okno ok - bude se tisknout
                ' The chosen orientation is copied into tLandscape before printing. BeginPrint
                ' itself reads the orientation from DefaultPageSettings.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape 'ziskani udaje o orientaci strany v dokumentu
                PrintDocument1.Print() 'Zacne tisk
            End If
        Catch
            StandardChyba()
        End Try
    End Sub

#Region " Jazyk aplikace "
    ''' <summary>
    ''' Loads captions through Translate, using keys in this module's language section, the global
    ''' section and, for the capacitance caption, the Prev_CKKeramika section. It clears both result
    ''' boxes, then stacks the group boxes and sizes both panels to fit them.
    ''' </summary>
    Private Sub NahrajList()
        Dim LngMod As String = Language & "/Veliciny_Energie/"
        Dim LngAppl As String = Language & "/Global/"
        Dim LngPrev As String = Language & "/Prev_CKKeramika/"

        TabPage1.Text = Translate(LngMod & "TabPage01", "Energie kondenzátoru")

        ' These radio captions are later copied into the Popis labels of the input boxes by
        ' RadioChanged and RadioSet, so they must be set before RadioSet runs in Modul_Load.
        RadioButton1.Text = Translate(LngPrev & "Item03", "Kapacita kondenzátoru")
        RadioButton2.Text = Translate(LngMod & "Radio02", "Napětí nabíjecího průbehu")
        RadioButton3.Text = Translate(LngMod & "Radio03", "Uložená elektrická energie")

        GroupBox1.Text = Translate(LngAppl & "Group02", "Neznámá hodnota")

        GroupBox2.Text = Translate(LngAppl & "Group03", "Zadání")
        GroupBox3.Text = Translate(LngAppl & "Group04", "Výsledek")
        InputBox3.Vysledek.Text = String.Empty

        TabPage2.Text = Translate(LngMod & "TabPage02", "Energie cívky")
        RadioButton101.Text = Translate(LngMod & "Radio1001", "Indukčnost cívky")
        RadioButton102.Text = Translate(LngMod & "Radio1002", "Budící proud")
        RadioButton103.Text = Translate(LngMod & "Radio1003", "Magnetická energie")

        GroupBox101.Text = Translate(LngAppl & "Group02", "Neznámá hodnota")

        GroupBox102.Text = Translate(LngAppl & "Group03", "Zadání")
        GroupBox103.Text = Translate(LngAppl & "Group04", "Výsledek")
        InputBox103.Vysledek.Text = String.Empty

        ' Layout runs top-down, and each line depends on the one before it: a group's height
        ' reaches 10 below its last control, and the next group starts 5 below it. Example:
        ' RadioButton3 at Top 60 with Height 17 makes GroupBox1 87 high, and with GroupBox1 at Top
        ' 10, GroupBox2 starts at 102.
        GroupBox1.Height = RadioButton3.Top + RadioButton3.Height + 10
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox2.Top + InputBox2.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox3.Top + InputBox3.Height + 10
        ' The panel is made 30 wider than the right edge of the input boxes and 5 taller than the
        ' bottom of the result group.
        Panel2.Width = InputBox1.Left + InputBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

        ' The coil tab gets the same stacking with its own controls.
        GroupBox101.Height = RadioButton103.Top + RadioButton103.Height + 10
        GroupBox102.Top = GroupBox101.Top + GroupBox101.Height + 5
        GroupBox102.Height = InputBox102.Top + InputBox102.Height + 10
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
        GroupBox103.Height = InputBox103.Top + InputBox103.Height + 10
        Panel102.Width = InputBox101.Left + InputBox101.Width + 30
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
    End Sub
#End Region

    ''' <summary>
    ''' Order matters here: captions first, then control visibility, then the saved tab, then the
    ''' saved radio choices, and RadioSet last. Checking a radio button raises its CheckedChanged
    ''' handler, which runs RadioChanged on whichever tab is selected at that moment, so RadioSet
    ''' comes last to build both tabs from the final radio state.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The module icon comes from the main window's image list; PrintPage draws it again and
        ' uses its size to lay out the page header.
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(25)

        ' Enter and Escape on this form press the main window's calculate and close buttons.
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        NahrajList() 'nahrani jazyku

        ' The capacitor-tab combos and labels are shown or hidden per case by RadioChanged and
        ' RadioSet. On the coil tab the inputs always use combos, and the result always uses a
        ' label.
        InputBox1.Popis.Visible = True
        InputBox1.TextBox.Visible = True
        InputBox2.Popis.Visible = True
        InputBox2.TextBox.Visible = True
        InputBox3.Popis.Visible = True
        InputBox3.Vysledek.Visible = True
        InputBox3.Jednotka.Visible = True

        InputBox101.Popis.Visible = True
        InputBox101.TextBox.Visible = True
        InputBox101.JednotkaCombo.Visible = True
        InputBox101.Jednotka.Visible = False
        InputBox102.Popis.Visible = True
        InputBox102.TextBox.Visible = True
        InputBox102.JednotkaCombo.Visible = True
        InputBox102.Jednotka.Visible = False
        InputBox103.Popis.Visible = True
        InputBox103.TextBox.Visible = False
        InputBox103.Vysledek.Visible = True
        InputBox103.JednotkaCombo.Visible = False
        InputBox103.Jednotka.Visible = True

        'nastaveni vychozi hodnoty pro TabControl
        If ReadSetting("Setting\Veliciny_Energie", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If

        ' Any stored value other than "1" or "2" makes energy the unknown on that tab.
        Dim RS As String = CStr(ReadSetting("Setting\Veliciny_Energie", "Action"))
        Dim RS2 As String = CStr(ReadSetting("Setting\Veliciny_Energie", "Action2"))
        If RS = "1" Then
            RadioButton1.Checked = True 'kapacita
        ElseIf RS = "2" Then
            RadioButton2.Checked = True 'napeti
        Else
            RadioButton3.Checked = True 'energie
        End If

        If RS2 = "1" Then
            RadioButton101.Checked = True 'indukčnost
        ElseIf RS2 = "2" Then
            RadioButton102.Checked = True 'proud
        Else
            RadioButton103.Checked = True 'energie
        End If

        ' RadioSet rebuilds both tabs from the radio buttons now checked.
        RadioSet()
    End Sub

    ''' <summary>
    ''' Runs once per print job, before the first page. It applies the shared margin values tLeft,
    ''' tTop, tRight and tbottom, derives the printable width and height, and sets the caption
    ''' column X1 to the left margin and the row column X2 30 units further right.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The job name joins the application product name with the caption text in Label1.
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        With PrintDocument1.DefaultPageSettings
            'nastaveni okraju
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom

            'zjisteni sirky a vysky strany
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            'hodnota prvniho sloupce
            X1 = .Margins.Left
            X2 = X1 + 30
        End With

        ' In landscape the paper's width and height swap roles, so the printable width is taken
        ' from PaperSize.Height. Example: a 850 by 1100 paper size with 50 on every margin gives
        ' 750 by 1000 in portrait and 1000 by 750 in landscape.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings
                'zjisteni na sirku
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                'hodnota prvniho sloupce
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If

        ' itm restarts at 0 for each job; af, declared below, is not reset here.
        itm = 0 ' vynulovani citace pro tisk
    End Sub

    ''' <summary>
    ''' Counts PrintPage calls. Unlike itm, BeginPrint never zeroes it, so it keeps counting across
    ''' preview and print jobs.
    ''' </summary>
    Dim af As Integer

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim LngAppl As String = Language & "/Global/" ' jazyk aplikace
        Dim MarginBounds As Rectangle = e.MarginBounds

        af += 1

        'nastaveni kvality vykresleni
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        'tisk textu v Header
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' The title sits right of the icon and is centred on it vertically: top + icon
            ' height/2 − font height/2. Example: a 48-high icon and a 20-high font put it 14 below
            ' the top margin.
            e.Graphics.DrawString(Label1.Text & " - " & Translate(LngAppl & "Capacitor", "Kondenzátor") _
            , tableFont, Brushes.Black, MarginBounds.Left + ModulIcon.Width + 5, MarginBounds.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        Else
            e.Graphics.DrawString(Label1.Text & " - " & Translate(LngAppl & "Inductor", "Cívka") _
            , tableFont, Brushes.Black, MarginBounds.Left + ModulIcon.Width + 5, MarginBounds.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        End If

        'kresleni obrazku do Header
        Dim ModulImageArea As Drawing.Rectangle = New Drawing.Rectangle _
        (MarginBounds.Left, MarginBounds.Top, ModulIcon.Width, ModulIcon.Height)

        e.Graphics.DrawImage(ModulIcon.Image, ModulImageArea)

        'kresleni linky pod Header
        Dim pero As Pen = New Pen(Color.Black, 3)
        ' The 3-wide rule lies 5 below the icon and spans the full width between the margins.
        e.Graphics.DrawLine(pero, MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5, _
        MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5)
        pero.Dispose()

        '------ Tisk tabulky --------------------------------------

        'nastaveni vychozi pozice tisku po Header
        Y = MarginBounds.Top + ModulIcon.Height + 30 'pod Header vychozi mezera

        ' Rows start 30 below the icon. Each block is a caption at X1 followed by rows at X2,
        ' spaced by itemFont.Height, with 10 extra after a caption and 20 between the input block
        ' and the result block.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' With capacitance unknown, box 1 has no combo, so its unit is read from the Jednotka
            ' label. In the other rows the unit comes from whichever control RadioChanged left
            ' visible.
            If RadioButton1.Checked Then
                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & _
                InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & _
                InputBox2.TextBox.Text & " " & InputBox2.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
                Y += itemFont.Height + 20

                e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & _
                InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
            ElseIf RadioButton2.Checked Then
                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & _
                InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & _
                InputBox2.TextBox.Text & " " & InputBox2.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
                Y += itemFont.Height + 20

                e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & _
                InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
            Else
                ' Energy unknown: box 2 is the voltage here, so its unit comes from the label
                ' rather than the combo.
                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & _
                InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & _
                InputBox2.TextBox.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
                Y += itemFont.Height + 20

                e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & _
                InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
            End If
        Else
            ' Both coil-tab input boxes always show combos, so one layout serves all three coil
            ' cases.
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
            Y += itemFont.Height + 10
            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & _
            InputBox101.TextBox.Text & " " & InputBox101.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & _
            InputBox102.TextBox.Text & " " & InputBox102.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
            Y += itemFont.Height + 20

            e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y) 'sloupec 1
            Y += itemFont.Height + 10
            e.Graphics.DrawString(InputBox103.Popis.Text & ":   " & _
            InputBox103.Vysledek.Text & " " & InputBox103.Jednotka.Text, itemFont, Brushes.Black, X2, Y) 'sloupec 2
        End If


        'kresleni linky nad Footer
        pero = New Pen(Color.Black, 1)
        ' The footer rule lies 28 above the bottom margin, and the footer text starts 22 above it,
        ' just under the line.
        e.Graphics.DrawLine(pero, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28, _
        MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28)
        pero.Dispose()

        'tisk Footer
        Dim pocet As New SizeF 'mereni sirky retezce
        pocet = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, MarginBounds.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 22)

        pocet = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, MarginBounds.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, MarginBounds.Width + MarginBounds.Left - pocet.Width, MarginBounds.Top + MarginBounds.Height - 22)

        itm += 1

        ' HasMorePages is always False, so every job prints exactly one page.
        e.HasMorePages = False  'posledni strana tisku
    End Sub

    ''' <summary>
    ''' Each radio handler reacts only when its button becomes checked. The button being unchecked
    ''' in the same switch also raises CheckedChanged but is ignored, so RadioChanged runs once per
    ''' choice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then 'Je zaskrtnuto radiobutton
            RadioChanged()
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then 'Je zaskrtnuto radiobutton
            RadioChanged()
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then 'Je zaskrtnuto radiobutton
            RadioChanged()
        End If
    End Sub


    ''' <summary>
    ''' The coil-tab buttons share RadioChanged, which decides from the selected tab which group of
    ''' boxes to rebuild.
    ''' </summary>
    Private Sub RadioButton101_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton101.CheckedChanged
        If RadioButton101.Checked = True Then 'Je zaskrtnuto radiobutton
            RadioChanged()
        End If
    End Sub

    Private Sub RadioButton102_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton102.CheckedChanged
        If RadioButton102.Checked = True Then 'Je zaskrtnuto radiobutton
            RadioChanged()
        End If
    End Sub

    Private Sub RadioButton103_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton103.CheckedChanged
        If RadioButton103.Checked = True Then 'Je zaskrtnuto radiobutton
            RadioChanged()
        End If
    End Sub

    ''' <summary>
    ''' Stores the index of the newly selected tab; Modul_Load reads it back to reopen that tab,
    ''' treating "0" as the first tab and anything else as the second.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Veliciny_Energie", "TabPage", e.TabPageIndex.ToString)
    End Sub
End Class
