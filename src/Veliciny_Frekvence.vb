''' <summary>
''' Relates frequency, wavelength and period. Exactly one of three check boxes is left unchecked,
''' and that quantity is entered in InputBox1 while the other two are computed into InputBox2 and
''' InputBox3. The check box handlers reorder the boxes list and call Checkit, which checks the
''' first two entries and unchecks the third; Nastav then relabels the inputs and unit lists to
''' match. InputBox1 is range-checked on Validating, and Vypocet refuses to run while that error is
''' set. The unchecked box is saved on closing and restored on load, and input and results print as
''' a single page.
''' </summary>
Public Class Veliciny_Frekvence
#Region "Public Objects"

#Region "Konstruktor"

    ''' <summary>
    ''' InitializeComponent must run before the boxes are added, since it creates CheckBox1 to
    ''' CheckBox3. Checkit then leaves CheckBox1 and CheckBox2 checked and CheckBox3 unchecked, so
    ''' period is the entered quantity until Modul_Load applies the saved choice.
    ''' </summary>
    Public Sub New()
        '  Inicializace objektu objektu ano - ne
        MyBase.New()

        InitializeComponent()

        '******************************************
        '  Seznam checkboxů
        ' X-okno bude vždy zpracováno jako 1.volba
        boxes.Add(CheckBox1)
        boxes.Add(CheckBox2)
        boxes.Add(CheckBox3)
        Checkit()

    End Sub
#End Region
  

#Region "Properties"

  
#End Region
#End Region

#Region "Private Objects"
    ''' <summary>
    ''' Check boxes in priority order. Checkit checks the first two and unchecks the last, so the
    ''' position of each box decides its role. The CheckedChanged handlers move a box to the front
    ''' when it becomes checked and to the end when it becomes unchecked.
    ''' </summary>
    Dim boxes As New ArrayList
    ''' <summary>
    ''' Set while Checkit changes Checked states, so the CheckedChanged handlers it triggers return
    ''' at once instead of reordering the list again.
    ''' </summary>
    Dim CheckLogicBusy As Boolean = False
 

    ' Orientace natočení
    Dim pageWidth, pageHeight As Integer
    ''' <summary>
    ''' Copied from the page settings once the print dialog is confirmed in TiskMenu.
    ''' </summary>
    Dim tLandscape As Boolean = True
    Dim MaxColums As Integer
    ''' <summary>
    ''' X1, X2 and Y are the ones set by the printing code. X1 is the left margin used for section
    ''' headings, X2 sits 30 units further in for value lines, and Y is the running vertical
    ''' position on the page.
    ''' </summary>
    Dim X, X0, X01, X02, X1, X11, X2, W0, W1, W2, Y As Integer

    Dim tableFont As Font = New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As Font = New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As Font = New Font("Arial", 10)
    Dim Korekce As Byte = 10
    ''' <summary>
    ''' Reset in BeginPrint and incremented once per printed page.
    ''' </summary>
    Dim itm As Integer
#End Region

#Region "Private Subs"
    ''' <summary>
    ''' Enforces that exactly two boxes are checked: whatever states the user produced, positions 0
    ''' and 1 of boxes become checked and position 2 unchecked. Example: with boxes [C1, C2, C3],
    ''' unchecking C1 makes the handler move it to the end, giving [C2, C3, C1]. C2 and C3 then end
    ''' up checked and C1 becomes the entered quantity.
    ''' </summary>
    Private Sub Checkit()
        Dim a As Integer 'index v poli

        ' Toto zabrání rekurzi, protože stačí aby se
        ' odkliknulo tzv. "nevychrtnuté" nechci.. 
        ' tím se spustí event VALUE_CHANGED volaný label1.
        ' Celé je to o "změně jejich stavů" to
        ' zabrání nechtěné rekurzi pokud sou obě výchozí false
        CheckLogicBusy = True

        For a = 0 To 2
            ' uplatnění logiky
            If a < 2 Then
                DirectCast(boxes(a), CheckBox).Checked = True
            Else
                DirectCast(boxes(a), CheckBox).Checked = False
            End If
        Next a
        CheckLogicBusy = False
    End Sub


    ''' <summary>
    ''' Rebuilds the input side for the one unchecked box. InputBox1 gets that quantity's caption
    ''' and a unit list, and the two result boxes get the other captions with base units as
    ''' placeholders until Vypocet replaces them. Smazat runs first, so old values and results are
    ''' not left under the new units.
    ''' </summary>
    Private Sub Nastav()
        Dim JazykSekce$ = Language & "/Veliciny_Frekvence/"

        Smazat()
        InputBox1.JednotkaCombo.Items.Clear()

        If Not CheckBox1.Checked Then
            With InputBox1
                .Popis.Text = CheckBox1.Text
                .JednotkaCombo.Items.Add("Hz")
                .JednotkaCombo.Items.Add("KHz")
                .JednotkaCombo.Items.Add("MHz")
                .JednotkaCombo.Items.Add("GHz")
                ' Index 0 is Hz, the unit that KontrolaInputBox1 and Vypocet use without scaling.
                .JednotkaCombo.SelectedIndex = 0
            End With
            
            InputBox2.Popis.Text = CheckBox2.Text
            InputBox2.Jednotka.Text = "m"
            InputBox3.Popis.Text = CheckBox3.Text
            InputBox3.Jednotka.Text = "s"
        ElseIf Not CheckBox2.Checked Then
            With InputBox1
                .Popis.Text = CheckBox2.Text
                .JednotkaCombo.Items.Add("μm")
                .JednotkaCombo.Items.Add("mm")
                .JednotkaCombo.Items.Add("m")
                .JednotkaCombo.Items.Add("Km")
                ' Index 2 is m, the unscaled unit here; in the period branch below, index 4 is s
                ' for the same reason.
                .JednotkaCombo.SelectedIndex = 2
            End With

            InputBox2.Popis.Text = CheckBox1.Text
            InputBox2.Jednotka.Text = "Hz"
            InputBox3.Popis.Text = CheckBox3.Text
            InputBox3.Jednotka.Text = "s"
        Else
            With InputBox1
                .Popis.Text = CheckBox3.Text
                .JednotkaCombo.Items.Add("ps")
                .JednotkaCombo.Items.Add("ns")
                .JednotkaCombo.Items.Add("μs")
                .JednotkaCombo.Items.Add("ms")
                .JednotkaCombo.Items.Add("s")
                .JednotkaCombo.SelectedIndex = 4
            End With

            InputBox2.Popis.Text = CheckBox1.Text
            InputBox2.Jednotka.Text = "Hz"
            InputBox3.Popis.Text = CheckBox2.Text
            InputBox3.Jednotka.Text = "m"
        End If
    End Sub

    ''' <summary>
    ''' Converts the entered text to the base unit of the selected quantity and checks it against a
    ''' fixed range. On failure it returns False with a translated min/max message in StrError, and
    ''' empty text passes. RN is overwritten with the scaled product only for non-base units; for
    ''' the base unit it keeps the raw text, which the comparison converts to a number. Text that
    ''' cannot be read as a number fails there or in the multiplication and ends in the Catch with
    ''' the same message.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim JazykSekceG$ = Language & "/Global/"

        If RN.Length = 0 Then Return True

        If Not CheckBox1.Checked Then
            Try
                If InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    ' Example: 2 with KHz selected gives 2000 Hz, inside the range. The scaling
                    ' reads the text box itself rather than RN.
                    RN = InputBox1.TextBox.Text * 1000
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox1.TextBox.Text * 1000000
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox1.TextBox.Text * 1000000000
                End If

                ' The upper bound 999 * 10^9 is 9.99e11 Hz.
                If RN < 1 Or RN > 999 * (10 ^ 9) Then
                    StrError = Translate(JazykSekceG & "Info01", "Povolená hodnota (Min;Max)") & ": 1 Hz; 999 GHz"
                    Return False
                End If
            Catch
                StrError = Translate(JazykSekceG & "Info01", "Povolená hodnota (Min;Max)") & ": 1 Hz; 999 GHz"
                Return False
            End Try
        ElseIf Not CheckBox2.Checked Then
            Try
                If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox1.TextBox.Text * (10 ^ -6)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox1.TextBox.Text * (10 ^ -3)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox1.TextBox.Text * 1000
                End If

                ' The bounds are 3e-4 m and 299793 * 1000 m, reported as 300 μm and 299793 Km.
                ' Example: 0.5 with mm selected becomes 5e-4 m and passes.
                If RN < (3 * 10 ^ -4) Or RN > 299793 * 1000 Then
                    StrError = Translate(JazykSekceG & "Info01", "Povolená hodnota (Min;Max") & ": 300 μm; 299793 Km"
                    Return False
                End If
            Catch
                StrError = Translate(JazykSekceG & "Info01", "Povolená hodnota (Min;Max") & ": 300 μm; 299793 Km"
                Return False
            End Try
        Else
            Try
                If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox1.TextBox.Text * (10 ^ -12)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox1.TextBox.Text * (10 ^ -9)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox1.TextBox.Text * (10 ^ -6)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox1.TextBox.Text * (10 ^ -3)
                End If

                ' Example: 500 with ns selected becomes 5e-7 s and passes. Entering 2 with s
                ' selected keeps the text 2 and fails the upper bound of 1 s.
                If RN < (10 ^ -12) Or RN > 1 Then
                    StrError = Translate(JazykSekceG & "Info01", "Povolená hodnota (Min;Max") & ": 1 ps; 1 s"
                    Return False
                End If
            Catch
                StrError = Translate(JazykSekceG & "Info01", "Povolená hodnota (Min;Max") & ": 1 ps; 1 s"
                Return False
            End Try
        End If

        Return True
    End Function


    ''' <summary>
    ''' Vypocet reads this ErrorProvider text back before computing. Clearing it on success is
    ''' therefore what lets a corrected value be calculated.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim Str As String = Nothing

        If KontrolaInputBox1(InputBox1.TextBox.Text, Str) = False Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Str)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

#End Region

#Region "Public Subs"
    ''' <summary>
    ''' Empties the input and both results. Focus moves from InputBox1 to Panel2 and back, so the
    ''' cleared box ends up focused for new input.
    ''' </summary>
    Public Sub Smazat()
        InputBox1.Focus()
        InputBox1.TextBox.Text = String.Empty
        InputBox2.Vysledek.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty
        Panel2.Focus()
        InputBox1.Focus()
    End Sub
    ''' <summary>
    ''' Computes the two unknowns using CRY as the wave speed in m/s: wavelength = CRY / frequency
    ''' and period = 1 / frequency. The input is first scaled to its base unit by the selected
    ''' index. Each result then goes through PrevJednotek, which hands back a value in Temp1 and a
    ''' unit index in Vyst that picks the label. Any exception ends in StandardChyba.
    ''' </summary>
    Public Sub Vypocet()
        Dim JazykSekceG$ = Language & "/Global/"
        Dim Temp2 As Double
        Dim Des As Byte
        Dim Jedn As Byte
        Dim Vyst As String
        Dim Temp1 As Double
        Dim RY(1) As Double
        Dim CRY As Integer = 299793000

        ' A pending validation error blocks the calculation with a message. Empty input just
        ' returns and leaves the old results in place.
        If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Then
            MessageBox.Show(Translate(JazykSekceG & "Info02", "Oprav všechny chyby") & ".", Translate(JazykSekceG & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf InputBox1.TextBox.Text = String.Empty Then
            Exit Sub
        End If

        Try
            '  Výpočty
            If Not CheckBox1.Checked Then
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0 : Temp2 = InputBox1.TextBox.Text
                    Case 1 : Temp2 = InputBox1.TextBox.Text * 1000
                    Case 2 : Temp2 = InputBox1.TextBox.Text * 1000000
                    Case 3 : Temp2 = InputBox1.TextBox.Text * 1000000000
                End Select

                ' Example: 1 MHz gives Temp2 = 1e6, a wavelength of 299793000 / 1e6 = 299.793 m
                ' and a period of 1e-6 s.
                RY(0) = CRY / Temp2
                RY(1) = 1 / Temp2

                '  Výstup
                Des = 2 : Jedn = 5 : Vyst = String.Empty
                ' The Des/Jedn pair 2 and 5 spans the indices the following chain names, μm (2) to
                ' Km (5). Any Vyst other than 2, 3 or 4 is labelled Km.
                Temp1 = RY(0) : Call PrevJednotek(Temp1, Vyst, Des, Jedn)
                InputBox2.Vysledek.Text = Format(Temp1, Desetiny)
                If Vyst = 2 Then
                    InputBox2.Jednotka.Text = "μm"
                ElseIf Vyst = 3 Then
                    InputBox2.Jednotka.Text = "mm"
                ElseIf Vyst = 4 Then
                    InputBox2.Jednotka.Text = "m"
                Else
                    InputBox2.Jednotka.Text = "Km"
                End If

                Des = 0 : Jedn = 4 : Vyst = String.Empty
                ' For the period the pair is 0 and 4, ps to s. Any Vyst above 3 is labelled s.
                Temp1 = RY(1) : Call PrevJednotek(Temp1, Vyst, Des, Jedn)
                InputBox3.Vysledek.Text = Format(Temp1, Desetiny)
                If Vyst = 0 Then
                    InputBox3.Jednotka.Text = "ps"
                ElseIf Vyst = 1 Then
                    InputBox3.Jednotka.Text = "ns"
                ElseIf Vyst = 2 Then
                    InputBox3.Jednotka.Text = "μs"
                ElseIf Vyst = 3 Then
                    InputBox3.Jednotka.Text = "ms"
                Else
                    InputBox3.Jednotka.Text = "s"
                End If
            ElseIf Not CheckBox2.Checked Then
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0 : Temp2 = InputBox1.TextBox.Text * 1.0E-06
                    Case 1 : Temp2 = InputBox1.TextBox.Text * 1.0E-03
                    Case 2 : Temp2 = InputBox1.TextBox.Text
                    Case 3 : Temp2 = InputBox1.TextBox.Text * 1000
                End Select

                ' Example: 1 m gives a frequency of 299793000 Hz and a period of 1 / 299793000,
                ' about 3.336e-9 s.
                RY(0) = CRY / Temp2
                RY(1) = 1 / RY(0)

                '  Výstup
                Des = 4 : Jedn = 7 : Vyst = String.Empty
                ' Frequency uses the pair 4 and 7, Hz to GHz. Any Vyst other than 4, 5 or 6 is
                ' labelled GHz.
                Temp1 = RY(0) : Call PrevJednotek(Temp1, Vyst, Des, Jedn)
                InputBox2.Vysledek.Text = Format(Temp1, Desetiny)
                If Vyst = 4 Then
                    InputBox2.Jednotka.Text = "Hz"
                ElseIf Vyst = 5 Then
                    InputBox2.Jednotka.Text = "KHz"
                ElseIf Vyst = 6 Then
                    InputBox2.Jednotka.Text = "MHz"
                Else
                    InputBox2.Jednotka.Text = "GHz"
                End If

                Des = 0 : Jedn = 4 : Vyst = String.Empty
                Temp1 = RY(1) : Call PrevJednotek(Temp1, Vyst, Des, Jedn)
                InputBox3.Vysledek.Text = Format(Temp1, Desetiny)
                If Vyst = 0 Then
                    InputBox3.Jednotka.Text = "ps"
                ElseIf Vyst = 1 Then
                    InputBox3.Jednotka.Text = "ns"
                ElseIf Vyst = 2 Then
                    InputBox3.Jednotka.Text = "μs"
                ElseIf Vyst = 3 Then
                    InputBox3.Jednotka.Text = "ms"
                Else
                    InputBox3.Jednotka.Text = "s"
                End If
            Else
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0 : Temp2 = InputBox1.TextBox.Text * 1.0E-12
                    Case 1 : Temp2 = InputBox1.TextBox.Text * 1.0E-09
                    Case 2 : Temp2 = InputBox1.TextBox.Text * 1.0E-06
                    Case 3 : Temp2 = InputBox1.TextBox.Text * 1.0E-03
                    Case 4 : Temp2 = InputBox1.TextBox.Text
                End Select

                ' Example: 1 ms gives Temp2 = 0.001 s, a frequency of 1000 Hz and a wavelength of
                ' 299793000 / 1000 = 299793 m. In this branch InputBox3 holds the wavelength,
                ' matching the captions Nastav set.
                RY(0) = 1 / Temp2
                RY(1) = CRY / RY(0)

                '  Výstup
                Des = 4 : Jedn = 7 : Vyst = String.Empty
                Temp1 = RY(0) : Call PrevJednotek(Temp1, Vyst, Des, Jedn)
                InputBox2.Vysledek.Text = Format(Temp1, Desetiny)
                If Vyst = 4 Then
                    InputBox2.Jednotka.Text = "Hz"
                ElseIf Vyst = 5 Then
                    InputBox2.Jednotka.Text = "KHz"
                ElseIf Vyst = 6 Then
                    InputBox2.Jednotka.Text = "MHz"
                Else
                    InputBox2.Jednotka.Text = "GHz"
                End If

                Des = 2 : Jedn = 5 : Vyst = String.Empty
                Temp1 = RY(1) : Call PrevJednotek(Temp1, Vyst, Des, Jedn)
                InputBox3.Vysledek.Text = Format(Temp1, Desetiny)
                If Vyst = 2 Then
                    InputBox3.Jednotka.Text = "μm"
                ElseIf Vyst = 3 Then
                    InputBox3.Jednotka.Text = "mm"
                ElseIf Vyst = 4 Then
                    InputBox3.Jednotka.Text = "m"
                Else
                    InputBox3.Jednotka.Text = "Km"
                End If
            End If
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub


    ''' <summary>
    ''' Shows a maximized preview of PrintDocument1, which raises the same BeginPrint and PrintPage
    ''' handlers as real printing. The dialog is disposed in Finally even if showing it fails.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PrintForm As New PrintPreviewDialog()

        Try
            PrintForm.UseAntiAlias = True
            PrintForm.Document = PrintDocument1
            PrintForm.WindowState = FormWindowState.Maximized

            PrintForm.ShowDialog()
        Catch
            StandardChyba()
        Finally
            PrintForm.Dispose()
            PrintForm = Nothing
        End Try
    End Sub

    Public Sub Tisk()
        Try
            ' Prints with PrintDocument1's current settings and no dialog.
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user choose printer and settings. Printing happens only on OK, after the chosen
    ''' orientation is copied into tLandscape.
    ''' </summary>
    Public Sub TiskMenu()
     
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim dsc As DialogResult = PrintDialog1.ShowDialog()

            ' - orientace
            If dsc = DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try

    End Sub

    ''' <summary>
    ''' Loads translated captions, each with a Czech default passed to Translate, then lays out the
    ''' group boxes top to bottom. The captions must be set before Nastav runs, because Nastav
    ''' copies the check box texts into the input captions.
    ''' </summary>
    Private Sub NahrajList()
        Dim JazykSekce$ = Language & "/Veliciny_Frekvence/"
        Dim JazykSekceG$ = Language & "/Global/"

        TabPage1.Text = Translate(JazykSekceG & "Node026", "Frekvence, vlnová délka a doba periody")
        CheckBox1.Text = Translate(JazykSekce & "Check01", "Frekvence")
        CheckBox2.Text = Translate(JazykSekce & "Check02", "Vlnová délka")
        CheckBox3.Text = Translate(JazykSekce & "Check03", "Doba periody")

        GroupBox1.Text = Translate(JazykSekceG & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate(JazykSekceG & "Group03", "Zadání")
        GroupBox3.Text = Translate(JazykSekceG & "Group04", "Výsledek")

        InputBox2.Vysledek.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty

        ' Each group box ends 10 units below its last child, and the next one starts 5 units below
        ' it. Panel2 is sized to enclose all three.
        GroupBox1.Height = CheckBox3.Top + CheckBox3.Height + 10
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox1.Top + InputBox1.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox3.Top + InputBox3.Height + 10
        Panel2.Width = InputBox1.Left + InputBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
    End Sub

#End Region

#Region "Private Events"

    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Action As Byte

        ' Stores the entered quantity as 1, 2 or 3 (frequency, wavelength, period) so that
        ' Modul_Load can restore it.
        If Not CheckBox1.Checked Then
            Action = 1
        ElseIf Not CheckBox2.Checked Then
            Action = 2
        Else
            Action = 3
        End If
        Call SaveSetting("Setting\Veliciny_Frekvence", "Action", Action)
    End Sub
    ''' <summary>
    ''' Sets the icon and the parent form's accept and cancel buttons, translates captions, then
    ''' restores the saved choice. Unchecking CheckBox1 or CheckBox2 raises its CheckedChanged
    ''' handler, which reorders boxes and calls Nastav. For any other saved value, including a
    ''' missing one, CheckBox3 is already unchecked from the constructor, so no event fires. In that
    ''' case the explicit Nastav call is what sets up the inputs.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Action As String

        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(26)

        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        Call NahrajList()

        ' Čtení nastavení modulu
        Action = ReadSetting("Setting\Veliciny_Frekvence", "Action")
        If Action = "1" Then
            CheckBox1.Checked = False
        ElseIf Action = "2" Then
            CheckBox2.Checked = False
        Else
            CheckBox3.Checked = False
        End If

        ' call to initialize listbox
        Call Nastav()
    End Sub
    ''' <summary>
    ''' Applies the global margins and derives printable width and height; for landscape, the
    ''' paper's height and width swap roles. X1 and X2 are the column positions PrintPage uses, and
    ''' itm restarts at zero for each print job.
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

        ' Pokud je portrait mění se rozměry natočení listu
        If PrintDocument1.DefaultPageSettings.Landscape Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If

        itm = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim JazykSekceG$ = Language & "/Global/"
        Static ag As Integer
        Dim Linecoord As New Rectangle
        Dim textSize As SizeF
        Dim bounds As Rectangle

        ' Zjištění vnějších okrajů stránky...
        bounds = e.MarginBounds
        ag += 1

        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' HLAVIČKA...
        ' Nadpis modulu
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, CType(bounds.Left + ModulIcon.Width + 5, Single), bounds.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))
        ' Obrázek modulu
        Linecoord = New Rectangle(bounds.Left, bounds.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, Linecoord)
        ' Oddělovací čára
        Dim myPen As New Pen(Drawing.Color.Black, 3)
        e.Graphics.DrawLine(myPen, bounds.Left, bounds.Top + ModulIcon.Height + 5, (bounds.Width) + bounds.Left, bounds.Top + ModulIcon.Height + 5)
        myPen.Dispose()

        ' Vstupní parametry
        Y = bounds.Top + ModulIcon.Height + 30
        e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y) : Y += itemFont.Height + 10

        e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y) : Y += itemFont.Height + 20

        ' Výstupní parametry
        e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y) : Y += itemFont.Height + 10
        e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.Vysledek.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y) : Y += itemFont.Height
        e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)

        ' Horní PATIČKA...
        ' Oddělovací čára
        Dim myPen2 As New Pen(Drawing.Color.Black, 1)
        e.Graphics.DrawLine(myPen2, bounds.Left, bounds.Top + bounds.Height - 28, (bounds.Width) + bounds.Left, bounds.Top + bounds.Height - 28)
        myPen2.Dispose()

        ' Nadpis programu
        textSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, bounds.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, bounds.Left, bounds.Top + bounds.Height - 22)

        'Dolní PATIČKA...

        ' Copyright
        textSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, bounds.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, (bounds.Width + bounds.Left) - textSize.Width, bounds.Top + bounds.Height - 22)

        itm += 1

        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Moves the clicked box to the front if it became checked, or to the end if it became
    ''' unchecked. Checkit then restores two checked boxes and Nastav rebuilds the inputs. Example:
    ''' from [C2, C3, C1] with C1 unchecked, checking C1 gives [C1, C2, C3], so C3 becomes the
    ''' entered quantity.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim b As CheckBox
        If CheckLogicBusy Then Exit Sub ' blok rekurze ze svých myšlenek
        b = CType(sender, CheckBox)
        boxes.Remove(b)
        If b.Checked Then
            ' nejprve po instanci boxu -- checked jako true
            boxes.Insert(0, b)
        Else
            ' posle po instanci boxu checked jako false
            boxes.Add(b)
        End If
        Checkit()
        Call Nastav()

    End Sub
    ''' <summary>
    ''' Same reordering as CheckBox1_CheckedChanged, applied to CheckBox2.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim b As CheckBox
        If CheckLogicBusy Then Exit Sub ' blok rekurze ze svých myšlenek
        b = CType(sender, CheckBox)
        boxes.Remove(b)
        If b.Checked Then
            ' nejprve po instanci boxu -- checked jako true
            boxes.Insert(0, b)
        Else
            ' posle po instanci boxu checked jako false
            boxes.Add(b)
        End If
        Checkit()
        Call Nastav()
    End Sub

    ''' <summary>
    ''' Same reordering as CheckBox1_CheckedChanged, applied to CheckBox3.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim b As CheckBox
        If CheckLogicBusy Then Exit Sub ' blok rekurze ze svých myšlenek
        b = CType(sender, CheckBox)
        boxes.Remove(b)
        If b.Checked Then
            ' nejprve po instanci boxu -- checked jako true
            boxes.Insert(0, b)
        Else
            ' posle po instanci boxu checked jako false
            boxes.Add(b)
        End If
        Checkit()
        Call Nastav()
    End Sub

#End Region

End Class
