' Converts a temperature between Celsius, Kelvin, Rankine, Fahrenheit and Réaumur, and prints the
' result. The one unchecked checkbox picks the unit typed into InputBox1. Nastav relabels the
' boxes so the other four units fill InputBox2 to InputBox5 in a fixed order, and Vypocet writes
' converted values into those boxes in the same order. The checkbox handlers and Checkit share the
' boxes list and the CheckLogicBusy flag, which keep exactly one box unchecked. The chosen unit is
' saved on closing and restored on load, and the print handlers draw the input and results onto
' one page.
Imports System.Drawing.Printing

Public Class Prevody_Teplota
    ''' <summary>
    ''' Checkboxes ordered by recency. Checkit leaves the last entry unchecked and all the others
    ''' checked. The handlers move the clicked box to the front or the end of the list before they
    ''' call it.
    ''' </summary>
    Private boxes As New ArrayList
    'pouze jedno zatržítko může být aktivní
    Private CheckLogicBusy As Boolean = False

    '------------------------------
    '---TISK------------------------
    '------------------------------
    '----Nastavení vzhledu tisku----------
    Dim pageWidth As Integer 'My app's page width (well, actually the printable width)
    ''' <summary>
    ''' pageWidth and pageHeight are set in BeginPrint from the paper size minus the margins, and
    ''' are swapped for landscape.
    ''' </summary>
    Dim pageHeight As Integer ' My app's page height (printable height)
    ''' <summary>
    ''' Overwritten from the page settings in TiskMenu when the user confirms the print dialog.
    ''' </summary>
    Dim tLandscape As Boolean = True '' default print orientation is True = Landscape
    '----------------------------------------------------
    '----Nastavení sloupců, čáry, boxu-------------------
    '----------------------------------------------------
    'Počet sloupců tisku
    Dim MaxColums As Integer
    'Počátek záhlaví
    Dim X As Integer
    'Jednotlivé sloupce záhlaví a sortimentu
    Dim X0, X01, X02, X1, X11, X2, _
    W0, W1, W2, Y As Integer
    '----------------------------------------
    '-----FONTY a jejich MĚŘÍTKO------------
    '----------------------------------------
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    ''' <summary>
    ''' headerFont titles the input and result sections on the printout; itemFont draws their lines
    ''' and the footer; tableFont draws the form title next to the icon.
    ''' </summary>
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Font("Arial", 10)
    Dim Korekce As Byte = 10
    '----------------------------------------
    Dim itm As Integer

    ''' <summary>
    ''' Registers the five checkboxes in the order 1 to 5 and runs Checkit once. The form then
    ''' starts with CheckBox5 (Réaumur) as the only unchecked box until Modul_Load restores the
    ''' saved choice.
    ''' </summary>
    Public Sub New()

        ' Initialize the form.
        InitializeComponent()
        boxes.Add(CheckBox1)
        boxes.Add(CheckBox2)
        boxes.Add(CheckBox3)
        boxes.Add(CheckBox4)
        boxes.Add(CheckBox5)
        Checkit()

    End Sub
    'pouze jedno zatržítko může být aktivní
    Private Sub Checkit()
        ' CheckLogicBusy is raised while the loop changes Checked. Each change fires a
        ' CheckedChanged handler, and the flag makes those handlers return at once instead of
        ' reordering the list again.
        CheckLogicBusy = True
        For i As Integer = 0 To 4
            ' Entries 0 to 3 become checked and entry 4 unchecked, so with the list [1,2,3,4,5]
            ' only CheckBox5 stays unchecked.
            CType(boxes(i), CheckBox).Checked = i < 4
        Next
        CheckLogicBusy = False
    End Sub
    'nastavení
    Private Sub Nastav()
        ' Each label text comes from Translate, with a key under Language/Prev_Teplota/ and a
        ' Czech text as the second argument.
        Dim Prev_Teplota As String = Language & "/Prev_Teplota/"

        ' Smazat runs first, so old input and results are never shown next to relabelled boxes.
        Smazat()

        ' The unit of the unchecked box moves into InputBox1. The remaining units fill InputBox2
        ' to InputBox5 in the order Celsius, Kelvin, Rankine, Fahrenheit, Réaumur, skipping the
        ' chosen one. Vypocet relies on this exact order when it writes results.
        If CheckBox1.Checked = False Then
            InputBox1.Popis.Text = Translate(Prev_Teplota & "Check01Full", "Teplota ve stupních Celsia")
            InputBox1.Jednotka.Text = "°C"
            InputBox2.Popis.Text = Translate(Prev_Teplota & "Check02Full", "Teplota ve stupních Kelvina")
            InputBox2.Jednotka.Text = "°K"
            InputBox3.Popis.Text = Translate(Prev_Teplota & "Check03Full", "Teplota ve stupních Rankina")
            InputBox3.Jednotka.Text = "°R"
            InputBox4.Popis.Text = Translate(Prev_Teplota & "Check04Full", "Teplota ve stupních Fahrenheita")
            InputBox4.Jednotka.Text = "°F"
            InputBox5.Popis.Text = Translate(Prev_Teplota & "Check05Full", "Teplota ve stupních Réaumura")
            InputBox5.Jednotka.Text = "°Re"
        ElseIf CheckBox2.Checked = False Then
            ' Kelvin is the input here, so Celsius shifts down into InputBox2.
            InputBox2.Popis.Text = Translate(Prev_Teplota & "Check01Full", "Teplota ve stupních Celsia")
            InputBox2.Jednotka.Text = "°C"
            InputBox1.Popis.Text = Translate(Prev_Teplota & "Check02Full", "Teplota ve stupních Kelvina")
            InputBox1.Jednotka.Text = "°K"
            InputBox3.Popis.Text = Translate(Prev_Teplota & "Check03Full", "Teplota ve stupních Rankina")
            InputBox3.Jednotka.Text = "°R"
            InputBox4.Popis.Text = Translate(Prev_Teplota & "Check04Full", "Teplota ve stupních Fahrenheita")
            InputBox4.Jednotka.Text = "°F"
            InputBox5.Popis.Text = Translate(Prev_Teplota & "Check05Full", "Teplota ve stupních Réaumura")
            InputBox5.Jednotka.Text = "°Re"
        ElseIf CheckBox3.Checked = False Then
            InputBox2.Popis.Text = Translate(Prev_Teplota & "Check01Full", "Teplota ve stupních Celsia")
            InputBox2.Jednotka.Text = "°C"
            InputBox3.Popis.Text = Translate(Prev_Teplota & "Check02Full", "Teplota ve stupních Kelvina")
            InputBox3.Jednotka.Text = "°K"
            InputBox1.Popis.Text = Translate(Prev_Teplota & "Check03Full", "Teplota ve stupních Rankina")
            InputBox1.Jednotka.Text = "°R"
            InputBox4.Popis.Text = Translate(Prev_Teplota & "Check04Full", "Teplota ve stupních Fahrenheita")
            InputBox4.Jednotka.Text = "°F"
            InputBox5.Popis.Text = Translate(Prev_Teplota & "Check05Full", "Teplota ve stupních Réaumura")
            InputBox5.Jednotka.Text = "°Re"
        ElseIf CheckBox4.Checked = False Then
            InputBox2.Popis.Text = Translate(Prev_Teplota & "Check01Full", "Teplota ve stupních Celsia")
            InputBox2.Jednotka.Text = "°C"
            InputBox3.Popis.Text = Translate(Prev_Teplota & "Check02Full", "Teplota ve stupních Kelvina")
            InputBox3.Jednotka.Text = "°K"
            InputBox4.Popis.Text = Translate(Prev_Teplota & "Check03Full", "Teplota ve stupních Rankina")
            InputBox4.Jednotka.Text = "°R"
            InputBox1.Popis.Text = Translate(Prev_Teplota & "Check04Full", "Teplota ve stupních Fahrenheita")
            InputBox1.Jednotka.Text = "°F"
            InputBox5.Popis.Text = Translate(Prev_Teplota & "Check05Full", "Teplota ve stupních Réaumura")
            InputBox5.Jednotka.Text = "°Re"
        Else
            InputBox2.Popis.Text = Translate(Prev_Teplota & "Check01Full", "Teplota ve stupních Celsia")
            InputBox2.Jednotka.Text = "°C"
            InputBox3.Popis.Text = Translate(Prev_Teplota & "Check02Full", "Teplota ve stupních Kelvina")
            InputBox3.Jednotka.Text = "°K"
            InputBox4.Popis.Text = Translate(Prev_Teplota & "Check03Full", "Teplota ve stupních Rankina")
            InputBox4.Jednotka.Text = "°R"
            InputBox5.Popis.Text = Translate(Prev_Teplota & "Check04Full", "Teplota ve stupních Fahrenheita")
            InputBox5.Jednotka.Text = "°F"
            InputBox1.Popis.Text = Translate(Prev_Teplota & "Check05Full", "Teplota ve stupních Réaumura")
            InputBox1.Jednotka.Text = "°Re"
        End If

    End Sub
    '------------------------------------------
    '------KONTROLA VSTUPU --------------------
    '------------------------------------------
    Private Function KontrolaInputBox1(ByVal RN As String, _
        ByRef StrError As String) As Boolean
        ' Returns True for empty text or for a number between absolute zero of the input unit and
        ' 100000. Otherwise it fills StrError with the allowed range and returns False.
        Dim [Global] As String = Language & "/Global/"

        ' Empty input counts as valid, so a cleared box shows no error; Vypocet then exits without
        ' computing.
        If RN.Length = 0 Then
            Return True
        End If

        If CheckBox1.Checked = False Then
            Try
                ' Each lower bound is absolute zero in its scale: -273.15 °C, 0 K and 0 °R,
                ' -459.67 °F, and -218.52 °Re (-273.15 × 0.8). CDbl parses with the current
                ' culture, so text that is not a number throws and lands in the Catch, which gives
                ' the same range message.
                If CDbl(RN) < -273.15 Or CDbl(RN) > 100000 Then
                    StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max)") & ": -273,15; 100000"
                    Return False
                End If
            Catch

                StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max)") & ": -273,15; 100000"

                Return False
            End Try
        ElseIf (CheckBox2.Checked = False) Or (CheckBox3.Checked = False) Then
            Try
                ' Kelvin and Rankine share this branch because both scales start at 0.
                If CDbl(RN) < 0 Or CDbl(RN) > 100000 Then
                    StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max") & ": 0; 100000"

                    Return False

                End If
            Catch
                StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max") & ": 0; 100000"

                Return False
            End Try
        ElseIf CheckBox4.Checked = False Then
            Try
                If CDbl(RN) < -459.67 Or CDbl(RN) > 100000 Then
                    StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max") & ": -459,67; 100000"
                    Return False

                End If
            Catch
                StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max") & ": -459,67; 100000"
                Return False

            End Try
        Else
            Try
                ' Reached only when CheckBox5 (Réaumur) is the unchecked box.
                If CDbl(RN) < -218.52 Or CDbl(RN) > 100000 Then
                    StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max") & ": -218.52; 100000"
                    Return False
                End If
            Catch
                StrError = Translate([Global] & "Info01", "Povolená hodnota (Min;Max") & ": -218.52; 100000"
                Return False
            End Try
        End If
        Return True
    End Function
    ''' <summary>
    ''' On failure the error text is attached to the input TextBox and focus returns to it. Vypocet
    ''' later reads this same error and refuses to compute. A valid value clears the error by
    ''' setting it to Nothing.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        'Kontrola vstupního čísla
        Dim StrError As String = Nothing
        If Not KontrolaInputBox1(InputBox1.TextBox.Text, StrError) Then
            'nezadal správně InputBox1.TextBox
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            'nastav na Focus InputBox1.TextBox
            InputBox1.TextBox.Focus()
        Else
            ' zruš zobrazení chyby
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Clears the input and all four result fields; Nastav calls it on every unit change.
    ''' </summary>
    Public Sub Smazat()
        InputBox1.Focus()
        InputBox1.TextBox.Text = String.Empty
        InputBox2.Vysledek.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty
        InputBox4.Vysledek.Text = String.Empty
        InputBox5.Vysledek.Text = String.Empty
        ' Focus moves away to Panel2 and back to InputBox1, leaving the cursor in the input box.
        ' The text is already empty at that point, and KontrolaInputBox1 accepts empty text.
        Panel2.Focus()
        InputBox1.Focus()
    End Sub

    ''' <summary>
    ''' Converts the InputBox1 value into the four other units. Each result is formatted with
    ''' Desetiny and written to InputBox2 to InputBox5 in the unit order that Nastav assigned.
    ''' </summary>
    Public Sub Vypocet()
        Dim [Global] As String = Language & "/Global/"

        ' TextBox1.Text obsahuje vstupní číslo

        If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> String.Empty Then

            ' A pending validation error blocks the calculation with a message box, while an empty
            ' input exits without any message.
            MessageBox.Show(Translate([Global] & "Info02", "Oprav všechny chyby") & "." _
                            , Translate([Global] & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub 'zadej jen správně
        ElseIf InputBox1.TextBox.Text = String.Empty Then
            Exit Sub
        End If


        ' Holds the four results in the order of InputBox2 to InputBox5. Any exception raised
        ' during the conversions is handed to StandardChyba.
        Dim Vysledek(3) As Double
        Try
            If CheckBox1.Checked = False Then
                ' Celsius input: 100 °C gives 373.15 K, 671.67 °R, 212 °F and 80 °Re.
                Vysledek(0) = CDbl(InputBox1.TextBox.Text) + 273.15
                Vysledek(1) = 1.8 * CDbl(InputBox1.TextBox.Text) + 491.67
                Vysledek(2) = 1.8 * CDbl(InputBox1.TextBox.Text) + 32
                Vysledek(3) = (CDbl(InputBox1.TextBox.Text) * 0.8)
                InputBox2.Vysledek.Text = Format(Vysledek(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vysledek(1), Desetiny)
                InputBox4.Vysledek.Text = Format(Vysledek(2), Desetiny)
                InputBox5.Vysledek.Text = Format(Vysledek(3), Desetiny)
                '================================
            ElseIf CheckBox2.Checked = False Then
                ' Kelvin input: 300 K gives 26.85 °C, 540 °R, 80.33 °F and 21.48 °Re; the Réaumur
                ' value is derived from the Celsius result.
                Vysledek(0) = CDbl(InputBox1.TextBox.Text) - 273.15
                Vysledek(1) = 1.8 * CDbl(InputBox1.TextBox.Text)
                Vysledek(2) = 1.8 * CDbl(InputBox1.TextBox.Text) - 459.67
                Vysledek(3) = Vysledek(0) * 0.8
                InputBox2.Vysledek.Text = Format(Vysledek(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vysledek(1), Desetiny)
                InputBox4.Vysledek.Text = Format(Vysledek(2), Desetiny)
                InputBox5.Vysledek.Text = Format(Vysledek(3), Desetiny)
                '=========================================
            ElseIf CheckBox3.Checked = False Then
                ' Rankine input, with 0.555556 standing for 5/9: 491.67 °R gives 0 °C, about
                ' 273.150 K, 32 °F and 0 °Re.
                Vysledek(0) = CDbl(0.555556) * (CDbl(InputBox1.TextBox.Text) - 491.67)
                Vysledek(1) = CDbl(0.555556) * (CDbl(InputBox1.TextBox.Text))
                Vysledek(2) = CDbl(InputBox1.TextBox.Text) - 459.67
                Vysledek(3) = Vysledek(0) * 0.8
                InputBox2.Vysledek.Text = Format(Vysledek(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vysledek(1), Desetiny)
                InputBox4.Vysledek.Text = Format(Vysledek(2), Desetiny)
                InputBox5.Vysledek.Text = Format(Vysledek(3), Desetiny)
                '======================================================
            ElseIf CheckBox4.Checked = False Then
                ' Fahrenheit input: 212 °F gives about 100.0001 °C, 373.1479 K, 671.67 °R and
                ' 80.0001 °Re, because both 5/9 and the Kelvin offset are rounded constants here.
                Vysledek(0) = CDbl(0.555556) * (CDbl(InputBox1.TextBox.Text) - 32)
                Vysledek(1) = CDbl(0.555556) * (CDbl(InputBox1.TextBox.Text)) + 255.37
                Vysledek(2) = CDbl(InputBox1.TextBox.Text) + 459.67
                Vysledek(3) = Vysledek(0) * 0.8
                InputBox2.Vysledek.Text = Format(Vysledek(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vysledek(1), Desetiny)
                InputBox4.Vysledek.Text = Format(Vysledek(2), Desetiny)
                InputBox5.Vysledek.Text = Format(Vysledek(3), Desetiny)
                '==================================================
            Else
                ' Réaumur input is first turned into Celsius, which the other three results reuse:
                ' 80 °Re gives 100 °C, 373.15 K, 671.67 °R and 212 °F.
                Vysledek(0) = CDbl(InputBox1.TextBox.Text) / 0.8
                Vysledek(1) = Vysledek(0) + 273.15
                Vysledek(2) = 1.8 * Vysledek(0) + 491.67
                Vysledek(3) = 1.8 * Vysledek(0) + 32
                InputBox2.Vysledek.Text = Format(Vysledek(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vysledek(1), Desetiny)
                InputBox4.Vysledek.Text = Format(Vysledek(2), Desetiny)
                InputBox5.Vysledek.Text = Format(Vysledek(3), Desetiny)
            End If


        Catch ex As Exception

            StandardChyba()

        End Try

    End Sub
    ''' <summary>
    ''' Shows a maximized, anti-aliased preview of PrintDocument1, which runs the same BeginPrint
    ''' and PrintPage handlers as real printing. The dialog is disposed in Finally even when showing
    ''' it fails.
    ''' </summary>
    Sub TiskNahled()
        Dim PreviewDialog As New PrintPreviewDialog
        Try
            PreviewDialog.UseAntiAlias = True
            PreviewDialog.Document = PrintDocument1
            PreviewDialog.WindowState = FormWindowState.Maximized
            PreviewDialog.ShowDialog()
        Catch
            StandardChyba()
        Finally
            PreviewDialog.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints PrintDocument1 with its current printer settings, without showing a dialog.
    ''' </summary>
    Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' The print dialog edits the settings of PrintDocument1 directly. Only on OK is the landscape
    ''' choice copied to tLandscape and the page printed.
    ''' </summary>
    Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim dr As DialogResult = PrintDialog1.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub
    '------------------------------------------
    '------NAHRAJ LIST-------------------------
    '------------------------------------------
    Private Sub NahrajList()
        ' Sets all captions through Translate and then lays out the checkboxes and group boxes
        ' from their resulting sizes, so the layout follows the translated texts.
        Dim Prev_Teplota As String = Language & "/Prev_Teplota/"
        Dim [Global] As String = Language & "/Global/"

        'Modul se jmenuje prevody
        TabPage1.Text = Translate(Prev_Teplota & "TabPage" _
                                  , "Základní stupnice")
        ''Nahrání textů do zatrhávátek a do popisu
        CheckBox1.Text = Translate(Prev_Teplota & "Check01" _
                                   , "Stupně Celsia")
        CheckBox2.Text = Translate(Prev_Teplota & "Check02" _
                                   , "Stupně Kelvina")
        CheckBox3.Text = Translate(Prev_Teplota & "Check03" _
                                   , "Stupně Rankina")
        CheckBox4.Text = Translate(Prev_Teplota & "Check04" _
                                   , "Stupně Fahrenheita")
        CheckBox5.Text = Translate(Prev_Teplota & "Check05" _
                                   , "Stupně Réaumura")

        ''Nahrátí textů
        GroupBox1.Text = Translate([Global] & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate([Global] & "Group03", "Zadání")
        GroupBox3.Text = Translate([Global] & "Group04", "Výsledek")
        '=======================================================
        'vycenterování zatržítka
        '=======================================================
        If ((CheckBox1.Width >= CheckBox2.Width) And (CheckBox1.Width >= CheckBox3.Width)) Then
            ' CheckBox4 and CheckBox5 form a second column placed 30 to the right of the widest of
            ' CheckBox1 to CheckBox3. For example, widths 80, 120 and 100 at Left 10 put the
            ' column at 160.
            CheckBox4.Left = CheckBox1.Left + CheckBox1.Width + 30
            CheckBox5.Left = CheckBox4.Left
        ElseIf (CheckBox2.Width >= CheckBox1.Width) And (CheckBox2.Width >= CheckBox3.Width) Then
            CheckBox4.Left = CheckBox2.Left + CheckBox2.Width + 30
            CheckBox5.Left = CheckBox4.Left
        Else
            CheckBox4.Left = CheckBox3.Left + CheckBox3.Width + 30
            CheckBox5.Left = CheckBox4.Left
        End If
        '========================================================
        ' korekce výšky
        GroupBox1.Height = CheckBox3.Top + CheckBox3.Height + 10
        ' Each group box is sized to its last control plus 10 and stacked 5 below the previous
        ' one. Panel2 then wraps the input box width and the last group.
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox1.Top + InputBox1.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox5.Top + InputBox5.Height + 10
        'korekce šířky
        Panel2.Width = InputBox1.Left + InputBox1.Width + 10
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
    End Sub
    ''' <summary>
    ''' Stores which box is unchecked as 1 to 5 (Celsius to Réaumur) under Setting\Prevody_Teplota,
    ''' key Action, for Modul_Load to restore.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Action As Byte
        If CheckBox1.Checked = False Then
            Action = 1
        ElseIf CheckBox2.Checked = False Then
            Action = 2
        ElseIf CheckBox3.Checked = False Then
            Action = 3
        ElseIf CheckBox4.Checked = False Then
            Action = 4
        Else
            Action = 5
        End If

        SaveSetting("Setting\Prevody_Teplota", "Action", CStr(Action))

    End Sub

    ''' <summary>
    ''' Takes its icon and the Accept and Cancel buttons from MDIEasyElectro, translates and lays
    ''' out the form, and then restores the saved input unit.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'nastav Ikonu MDI tlačítka
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(17)

        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls
        '----------------------------------------------
        'načti jazyk
        '----------------------------------------------
        NahrajList()

        'Read Setting
        Dim UlozenaAkce As String = CStr(ReadSetting("Setting\Prevody_Teplota", "Action"))
        ' Unchecking the saved box raises its CheckedChanged handler, which moves the box to the
        ' end of boxes and checks the rest. A missing or unknown value falls to CheckBox5, which
        ' Checkit already left unchecked, so no event fires there.
        Select Case UlozenaAkce
            Case "1"
                CheckBox1.Checked = False
            Case "2"
                CheckBox2.Checked = False
            Case "3"
                CheckBox3.Checked = False
            Case "4"
                CheckBox4.Checked = False
            Case Else
                CheckBox5.Checked = False

        End Select

        ' Called here because the Case Else path raises no CheckedChanged, and the labels would
        ' otherwise stay unset.
        Nastav()

    End Sub
    ''' <summary>
    ''' Names the job after the form title and applies the shared margins tLeft, tTop, tRight and
    ''' tBottom before each print or preview run.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tBottom
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            ''defaultní nastavení tisku
            X1 = .Margins.Left
            X2 = X1 + 30
        End With

        ' PaperSize keeps its portrait dimensions, so in landscape the width and height are
        ' swapped when the printable area is computed.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings

                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If
        ' itm counts printed pages and starts from zero for each job.
        itm = 0
    End Sub

    ''' <summary>
    ''' Draws the whole report on one page: a header with the icon and form title, the input and
    ''' result lines, and a footer. HasMorePages is always set to False.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Static r As Integer
        r += 1


        Dim rm As Rectangle = e.MarginBounds
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' The title is centred vertically on the icon by offsetting it by half the icon height
        ' minus half the font height. A rule 3 wide runs 5 below the icon, and content starts 30
        ' below the icon.
        e.Graphics.DrawString(Label1.Text, tableFont, _
            Brushes.Black, rm.Left + ModulIcon.Width + 5, _
            rm.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        Dim r0 As New Rectangle(rm.Left, rm.Top, ModulIcon.Width, _
            ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, r0)
        Dim p As Pen
        p = New Pen(Color.Black, 3)
        e.Graphics.DrawLine(p, rm.Left, rm.Top + ModulIcon.Height + _
            5, rm.Width + rm.Left, rm.Top + ModulIcon.Height + 5)

        Y = rm.Top + ModulIcon.Height + 30

        ' The sections are drawn only when the tab named TabPage1 is selected; otherwise the page
        ' has just the header and footer.
        If TabControl1.SelectedTab.Name = "TabPage1" Then

            '----Zadání ----------------
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            ' Each line reads label, value and unit. Result lines advance Y by one font height,
            ' and the sections add extra gaps of 10 and 20.
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, _
            itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height + 20


            '----Výsledek ----------------
            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.Vysledek.Text & " " & InputBox2.Jednotka.Text, _
            itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, _
            itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text, _
            itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox5.Popis.Text & ":   " & InputBox5.Vysledek.Text & " " & InputBox5.Jednotka.Text, _
            itemFont, Brushes.Black, X2, Y)

        End If
        p.Dispose()
        p = New Pen(Color.Black, 1)
        e.Graphics.DrawLine(p, rm.Left, rm.Top + rm.Height - 28, rm.Width + rm.Left, rm.Top + rm.Height - 28)
        p.Dispose()
        Dim TextSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, rm.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, rm.Left, rm.Top + rm.Height - 22)
        TextSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, rm.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, rm.Width + rm.Left - TextSize.Width, rm.Top + rm.Height - 22)

        itm += 1
        e.HasMorePages = False


    End Sub

    ''' <summary>
    ''' Moves the clicked box within boxes: a newly checked box goes to the front and a newly
    ''' unchecked one to the end, then Checkit unchecks whatever ends up last. With [1,2,3,4,5] and
    ''' box 5 unchecked, checking 5 gives [5,1,2,3,4] and leaves box 4 unchecked. Unchecking box 2
    ''' instead gives [1,3,4,5,2] and leaves only box 2 unchecked. Nastav then relabels the boxes
    ''' and clears the inputs.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' Returns while Checkit is changing the boxes, because its changes would otherwise recurse
        ' through these handlers.
        If CheckLogicBusy Then

            Exit Sub

        End If

        Dim box As CheckBox = CType(sender, CheckBox)
        boxes.Remove(box)

        If box.Checked Then

            boxes.Insert(0, box)

        Else

            boxes.Add(box)

        End If

        Checkit()
        Nastav()
    End Sub

    ''' <summary>
    ''' Same reordering as CheckBox1_CheckedChanged, applied to CheckBox2.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckLogicBusy Then

            Exit Sub

        End If

        Dim box As CheckBox = CType(sender, CheckBox)
        boxes.Remove(box)

        If box.Checked Then

            boxes.Insert(0, box)

        Else

            boxes.Add(box)

        End If

        Checkit()
        Nastav()
    End Sub

    ''' <summary>
    ''' Same reordering as CheckBox1_CheckedChanged, applied to CheckBox3.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckLogicBusy Then

            Exit Sub

        End If

        Dim box As CheckBox = CType(sender, CheckBox)
        boxes.Remove(box)

        If box.Checked Then

            boxes.Insert(0, box)

        Else

            boxes.Add(box)

        End If

        Checkit()
        Nastav()
    End Sub

    ''' <summary>
    ''' Same reordering as CheckBox1_CheckedChanged, applied to CheckBox4.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckLogicBusy Then

            Exit Sub

        End If

        Dim box As CheckBox = CType(sender, CheckBox)
        boxes.Remove(box)

        If box.Checked Then

            boxes.Insert(0, box)

        Else

            boxes.Add(box)

        End If

        Checkit()
        Nastav()
    End Sub

    ''' <summary>
    ''' Same reordering as CheckBox1_CheckedChanged, applied to CheckBox5.
    ''' </summary>
    Private Sub checkbox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckLogicBusy Then

            Exit Sub

        End If

        Dim box As CheckBox = CType(sender, CheckBox)
        boxes.Remove(box)

        If box.Checked Then

            boxes.Insert(0, box)

        Else

            boxes.Add(box)

        End If

        Checkit()
        Nastav()
    End Sub
End Class
