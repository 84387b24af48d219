''' <summary>
''' Windows form that converts one entered quantity into the other three and prints the result on
''' one page. The four quantities are a level in dB, a level in Np, an amplitude ratio on the
''' 20·log10 scale, and a power with a selectable unit prefix. Four check boxes form a selector in
''' which exactly one box stays unchecked, and that box decides which quantity InputBox1 takes. The
''' boxes list holds their order, and Checkit rebuilds the checked states from it after each user
''' click, while CheckLogicBusy stops those changes from being handled again. KontrolaInputBox1
''' checks InputBox1 on Validating, Vypocet refuses to run while an error mark is set, and the
''' selected mode is saved on closing and restored on load before Nastav sets the labels.
''' </summary>
Public Class Veliciny_Utlum

    ''' <summary>
    ''' Ordered list of the four check boxes. Checkit leaves the first three checked and the last
    ''' one unchecked, so whichever box sits at the end is the selected input quantity.
    ''' </summary>
    Private boxes As New ArrayList()
    ''' <summary>
    ''' Set while Checkit changes Checked values, so the CheckedChanged handlers ignore those
    ''' changes instead of reordering boxes again.
    ''' </summary>
    Private CheckLogicBusy As Boolean = False

    Dim pageWidth As Integer
    Dim pageHeight As Integer
    ''' <summary>
    ''' Copied from the page settings after the user confirms the print dialog in TiskMenu.
    ''' </summary>
    Dim tLandscape As Boolean = True
    Dim MaxColums As Integer

    Dim X As Integer
    Dim X0 As Integer
    Dim X01 As Integer
    Dim X02 As Integer
    ''' <summary>
    ''' X1 is the left margin used for section headings and X2 sits 30 units further in for value
    ''' lines; both are set in BeginPrint.
    ''' </summary>
    Dim X1 As Integer
    Dim X11 As Integer
    Dim X2 As Integer
    Dim W0 As Integer
    Dim W1 As Integer
    Dim W2 As Integer
    ''' <summary>
    ''' Running vertical position of the next printed line in PrintPage.
    ''' </summary>
    Dim Y As Integer
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Font("Arial", 10)
    Dim Korekce As Byte = 10

    ''' <summary>
    ''' The boxes are added in on-screen order before Checkit, so a new form starts with CheckBox4
    ''' (power) unchecked; Modul_Load may then move the selection to the saved mode.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        boxes.Add(CheckBox1)
        boxes.Add(CheckBox2)
        boxes.Add(CheckBox3)
        boxes.Add(CheckBox4)
        Checkit()

    End Sub

    ''' <summary>
    ''' Rewrites all four states from the list order: indices 0–2 are checked and index 3 is
    ''' unchecked. With boxes = [2,3,4,1], CheckBox1 ends up as the only unchecked box.
    ''' </summary>
    Private Sub Checkit()
        CheckLogicBusy = True
        For i As Integer = 0 To 3
            DirectCast(boxes(i), CheckBox).Checked = (i < 3)
        Next
        CheckLogicBusy = False
    End Sub

    ''' <summary>
    ''' Clears the input and results first, since old values belong to another quantity. InputBox1
    ''' gets the caption and unit of the unchecked quantity, and InputBox2–InputBox4 list the other
    ''' three in the fixed order dB, Np, ratio, power. Vypocet fills Vys(0)–Vys(2) in that same
    ''' order.
    ''' </summary>
    Private Sub Nastav()
        Dim json As String = Language & "/Veliciny_Utlum/"

        Smazat()
        If Not CheckBox1.Checked Then
            InputBox1.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox1.Jednotka.Text = "dB"
            InputBox1.Jednotka.Visible = True
            ' Only in power mode does InputBox1 show the unit combo instead of a fixed unit label.
            InputBox1.JednotkaCombo.Visible = False

            InputBox2.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox2.Jednotka.Text = "Np"
            InputBox3.Popis.Text = Translate(json & "Check03", "Zesílení/zeslabení")
            ' The ratio has no unit, so its label is left empty.
            InputBox3.Jednotka.Text = String.Empty
            InputBox4.Popis.Text = Translate(json & "Check04", "Výkon")
            ' Vypocet replaces this with the prefixed unit it picks for the computed power.
            InputBox4.Jednotka.Text = "W"

        ElseIf Not CheckBox2.Checked Then
            InputBox1.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox1.Jednotka.Text = "Np"
            InputBox1.Jednotka.Visible = True
            InputBox1.JednotkaCombo.Visible = False

            InputBox2.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox2.Jednotka.Text = "dB"
            InputBox3.Popis.Text = Translate(json & "Check03", "Zesílení/zeslabení")
            InputBox3.Jednotka.Text = String.Empty
            InputBox4.Popis.Text = Translate(json & "Check04", "Výkon")
            InputBox4.Jednotka.Text = "W"

        ElseIf Not CheckBox3.Checked Then
            InputBox1.Popis.Text = Translate(json & "Check03", "Zesílení/zeslabení")
            InputBox1.Jednotka.Text = String.Empty
            InputBox1.Jednotka.Visible = False
            InputBox1.JednotkaCombo.Visible = False

            InputBox2.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox2.Jednotka.Text = "dB"
            InputBox3.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox3.Jednotka.Text = "Np"
            InputBox4.Popis.Text = Translate(json & "Check04", "Výkon")
            InputBox4.Jednotka.Text = "W"

        Else
            ' Power mode: the unit comes from the combo, which Modul_Load fills with pW to GW, so
            ' the fixed label is hidden.
            InputBox1.Popis.Text = Translate(json & "Check04", "Výkon")

            InputBox1.Jednotka.Visible = False
            InputBox1.JednotkaCombo.Visible = True

            InputBox2.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox2.Jednotka.Text = "dB"
            InputBox3.Popis.Text = Translate(json & "Check01B", "Úroveň")
            InputBox3.Jednotka.Text = "Np"
            InputBox4.Popis.Text = Translate(json & "Check03", "Zesílení/zeslabení")
            InputBox4.Jednotka.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Returns True when RN is empty or lies in the range allowed for the current input mode;
    ''' otherwise it fills StrError with the translated range text and returns False. Comparing the
    ''' string RN with numbers relies on implicit conversion, so non-numeric text throws and each
    ''' Catch reports the same range message.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, _
            ByRef StrError As String) As Boolean
        Dim [global] As String = Language & "/Global/"

        ' Empty input counts as valid, so a cleared box carries no error mark; Vypocet treats
        ' empty text by doing nothing.
        If RN.Length = 0 Then Return True

        If Not CheckBox1.Checked Then
            Try
                If RN < -130 Or RN > 130 Then
                    StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max)") & ": -130 dB; 130 dB"
                    Return False
                End If

            Catch ex As Exception
                StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max)") & ": -130 dB; 130 dB"
                Return False
            End Try

        ElseIf Not CheckBox2.Checked Then
            Try
                ' ±15 Np times the factor 8.66666666666667 used in Vypocet gives ±130 dB, which
                ' matches the dB range above.
                If RN < -15 Or RN > 15 Then
                    StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max") & ": -15 Np; 15 Np"
                    Return False
                End If
            Catch ex As Exception
                StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max") & ": -15 Np; 15 Np"
                Return False
            End Try

        ElseIf Not CheckBox3.Checked Then
            Try
                ' The bounds roughly match the dB range on the 20·log10 scale: 20·log10(3162277) ≈
                ' 130 and 20·log10(0.0000003) ≈ -130.5.
                If RN < 0.0000003 Or RN > 3162277 Then
                    StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max") & ": 0,0000003; 3162277"
                    Return False
                End If
            Catch ex As Exception
                StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max") & ": 0,0000003; 3162277"
                Return False
            End Try

        Else
            Try
                ' In power mode the text is rescaled to watts by the combo's prefix index (0 = pW
                ' … 7 = GW). Index 4 (W) has no branch because the text already holds watts.
                If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                    RN = CStr(CDbl(InputBox1.TextBox.Text) * 10 ^ -12)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    RN = CStr(CDbl(InputBox1.TextBox.Text) * 10 ^ -9)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                    RN = CStr(CDbl(InputBox1.TextBox.Text) * 10 ^ -6)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                    RN = CStr(CDbl(InputBox1.TextBox.Text) * 10 ^ -3)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 5 Then
                    RN = CStr(CDbl(InputBox1.TextBox.Text) * 10 ^ 3)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 6 Then
                    RN = CStr(CDbl(InputBox1.TextBox.Text) * 10 ^ 6)
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 7 Then
                    RN = CStr(CDbl(InputBox1.TextBox.Text) * 10 ^ 9)
                End If

                ' Limits are in watts: 10^-16 W is 0.0001 pW and 10^10 W is 10 GW, the bounds
                ' shown in the message. Example: 5 with GW selected gives 5·10^9 W and is
                ' accepted, while 20 GW gives 2·10^10 W and is rejected.
                If CDbl(RN) < 10 ^ -16 Or CDbl(RN) > 10 ^ 10 Then
                    StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max") & ": 0,0001 pW; 10 GW"
                    Return False
                End If
            Catch ex As Exception
                StrError = Translate([global] & "Info01", "Povolená hodnota (Min;Max") & ": 0,0001 pW; 10 GW"
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' On failure the error provider marks the text box and focus returns to it; Vypocet later
    ''' checks that mark before computing. On success the mark is cleared by setting Nothing.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim strError As String = Nothing
        If Not KontrolaInputBox1(InputBox1.TextBox.Text, strError) Then
            'nastavení možností v error provider
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, strError)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Empties the input and the three results and leaves focus on InputBox1 so typing can start at
    ''' once; Nastav calls this on every mode change.
    ''' </summary>
    Public Overloads Sub Smazat()
        InputBox1.Focus()
        InputBox1.TextBox.Text = String.Empty
        InputBox2.Vysledek.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty
        InputBox4.Vysledek.Text = String.Empty
        Panel2.Focus()
        InputBox1.Focus()
    End Sub

    ''' <summary>
    ''' Runs only when InputBox1 carries no validation error and is not empty. Each branch converts
    ''' the input into the other three quantities in Vys(0)–Vys(2), in the order shown by
    ''' InputBox2–InputBox4, and any conversion failure ends in StandardChyba.
    ''' </summary>
    Public Overloads Sub Vypocet()
        Dim json As String = Language & "/Global/"

        'error provider
        If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Then
            MessageBox.Show(Translate(json & "Info02", "Oprav všechny chyby") & ".", _
                   Translate(json & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If InputBox1.TextBox.Text = String.Empty Then Exit Sub

        Dim Tmp As Double
        Dim tmpJedn As String

        ' Three elements (0 to 2), one for each output box.
        Dim Vys(2) As Double
        Try
            ' dB input: Np = dB · 0.115384615384615, the reciprocal of the 8.66666666666667 used
            ' for Np input, so the two directions invert each other. The ratio is 10^(dB/20) and
            ' the power in watts is 10^(dB/10)/1000, so 0 dB is 0.001 W. Example: 20 dB gives
            ' 2.3077 Np, ratio 10 and 0.1 W.
            If Not CheckBox1.Checked Then
                'dB
                Vys(0) = CDbl(InputBox1.TextBox.Text) * 0.115384615384615
                Vys(1) = 10 ^ (CDbl(InputBox1.TextBox.Text) / 20)
                Vys(2) = (10 ^ (CDbl(InputBox1.TextBox.Text) / 10)) / 1000

                InputBox2.Vysledek.Text = Format(Vys(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vys(1), Desetiny)
                tmpJedn = String.Empty
                Tmp = Vys(2)
                ' PrevJednotek receives the power in watts with the bounds 0 and 7. Afterwards Tmp
                ' is displayed and tmpJedn is read as a number that picks the unit label: 0 to 6
                ' map to pW…MW and any other value maps to GW. If tmpJedn is still empty, CDbl
                ' throws and StandardChyba reports it.
                PrevJednotek(Tmp, tmpJedn, 0, 7)
                InputBox4.Vysledek.Text = Format(Tmp, Desetiny)

                If CDbl(tmpJedn) = 0 Then
                    InputBox4.Jednotka.Text = "pW"
                ElseIf CDbl(tmpJedn) = 1 Then
                    InputBox4.Jednotka.Text = "nW"
                ElseIf CDbl(tmpJedn) = 2 Then
                    InputBox4.Jednotka.Text = "μW"
                ElseIf CDbl(tmpJedn) = 3 Then
                    InputBox4.Jednotka.Text = "mW"
                ElseIf CDbl(tmpJedn) = 4 Then
                    InputBox4.Jednotka.Text = "W"
                ElseIf CDbl(tmpJedn) = 5 Then
                    InputBox4.Jednotka.Text = "KW"
                ElseIf CDbl(tmpJedn) = 6 Then
                    InputBox4.Jednotka.Text = "MW"
                Else
                    InputBox4.Jednotka.Text = "GW"
                End If

            ElseIf Not CheckBox2.Checked Then
                'Np
                Vys(0) = CDbl(InputBox1.TextBox.Text) * 8.66666666666667
                ' Np input goes through dB first: Vys(0) is the dB level, and the ratio and power
                ' then follow as in the dB branch. Example: 1 Np gives 8.6667 dB, a ratio of about
                ' 2.714 and about 0.00736 W.
                Vys(1) = 10 ^ (Vys(0) / 20)
                Vys(2) = (10 ^ (Vys(0) / 10)) / 1000

                InputBox2.Vysledek.Text = Format(Vys(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vys(1), Desetiny)
                tmpJedn = String.Empty
                Tmp = Vys(2)
                PrevJednotek(Tmp, tmpJedn, 0, 7)
                InputBox4.Vysledek.Text = Format(Tmp, Desetiny)

                If CDbl(tmpJedn) = 0 Then
                    InputBox4.Jednotka.Text = "pW"
                ElseIf CDbl(tmpJedn) = 1 Then
                    InputBox4.Jednotka.Text = "nW"
                ElseIf CDbl(tmpJedn) = 2 Then
                    InputBox4.Jednotka.Text = "μW"
                ElseIf CDbl(tmpJedn) = 3 Then
                    InputBox4.Jednotka.Text = "mW"
                ElseIf CDbl(tmpJedn) = 4 Then
                    InputBox4.Jednotka.Text = "W"
                ElseIf CDbl(tmpJedn) = 5 Then
                    InputBox4.Jednotka.Text = "KW"
                ElseIf CDbl(tmpJedn) = 6 Then
                    InputBox4.Jednotka.Text = "MW"
                Else
                    InputBox4.Jednotka.Text = "GW"
                End If

            ElseIf Not CheckBox3.Checked Then
                'zesílení/zeslabení
                Vys(0) = 20 * Math.Log(CDbl(InputBox1.TextBox.Text)) / Math.Log(10)
                ' Ratio input: Vys(0) = 20·log10(ratio), written with natural logs. The validated
                ' range keeps the ratio positive so the logarithm is defined. Example: ratio 10
                ' gives 20 dB, 2.3077 Np and 0.1 W.
                Vys(1) = Vys(0) * 0.115384615384615
                Vys(2) = (10 ^ (Vys(0) / 10)) / 1000

                InputBox2.Vysledek.Text = Format(Vys(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vys(1), Desetiny)
                tmpJedn = String.Empty
                Tmp = Vys(2)
                PrevJednotek(Tmp, tmpJedn, 0, 7)
                InputBox4.Vysledek.Text = Format(Tmp, Desetiny)

                If CDbl(tmpJedn) = 0 Then
                    InputBox4.Jednotka.Text = "pW"
                ElseIf CDbl(tmpJedn) = 1 Then
                    InputBox4.Jednotka.Text = "nW"
                ElseIf CDbl(tmpJedn) = 2 Then
                    InputBox4.Jednotka.Text = "μW"
                ElseIf CDbl(tmpJedn) = 3 Then
                    InputBox4.Jednotka.Text = "mW"
                ElseIf CDbl(tmpJedn) = 4 Then
                    InputBox4.Jednotka.Text = "W"
                ElseIf CDbl(tmpJedn) = 5 Then
                    InputBox4.Jednotka.Text = "KW"
                ElseIf CDbl(tmpJedn) = 6 Then
                    InputBox4.Jednotka.Text = "MW"
                Else
                    InputBox4.Jednotka.Text = "GW"
                End If

            Else
                ' P is the entry converted to watts by the combo's prefix index, the same scaling
                ' that KontrolaInputBox1 uses.
                Dim P As Double
                'výkon

                If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                    P = CDbl(InputBox1.TextBox.Text) * 10 ^ -12

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    P = CDbl(InputBox1.TextBox.Text) * 10 ^ -9

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                    P = CDbl(InputBox1.TextBox.Text) * 10 ^ -6

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                    P = CDbl(InputBox1.TextBox.Text) * 10 ^ -3

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 4 Then
                    P = CDbl(InputBox1.TextBox.Text)

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 5 Then
                    P = CDbl(InputBox1.TextBox.Text) * 10 ^ 3

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 6 Then
                    P = CDbl(InputBox1.TextBox.Text) * 10 ^ 6

                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 7 Then
                    P = CDbl(InputBox1.TextBox.Text) * 10 ^ 9

                End If

                ' Inverse of the power formula in the other branches: level = 10·log10(P·1000), so
                ' 1 W gives 30 dB, 3.4615 Np and a ratio of 10^(30/20) ≈ 31.62. Power mode shows
                ' these results with fixed labels, so no unit search is needed here.
                Vys(0) = 10 * Math.Log(P * 1000) / Math.Log(10)
                Vys(1) = Vys(0) * 0.115384615384615
                Vys(2) = 10 ^ (Vys(0) / 20)

                InputBox2.Vysledek.Text = Format(Vys(0), Desetiny)
                InputBox3.Vysledek.Text = Format(Vys(1), Desetiny)
                InputBox4.Vysledek.Text = Format(Vys(2), Desetiny)

            End If
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Shows PrintDocument1 in a maximised preview, and the dialog is disposed in Finally even when
    ''' showing it fails.
    ''' </summary>
    Public Overloads Sub TiskNahled()
        Dim ppd As New PrintPreviewDialog()

        Try
            ppd.UseAntiAlias = True
            ppd.Document = PrintDocument1
            ppd.WindowState = FormWindowState.Maximized
            ppd.ShowDialog()

        Catch ex As Exception
            StandardChyba()

        Finally
            ppd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight away with the current settings, without a dialog.
    ''' </summary>
    Public Overloads Sub Tisk()
        Try
            PrintDocument1.Print()

        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Prints only when the user confirms, and stores the chosen landscape setting in tLandscape
    ''' first.
    ''' </summary>
    Public Overloads Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim myResult As DialogResult = PrintDialog1.ShowDialog()

            If myResult = DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If

        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the translated captions, then lays out the form using the sizes the controls have after
    ''' that. CheckBox3 and CheckBox4 form a second column 30 units right of the wider of CheckBox1
    ''' and CheckBox2. Each group box sits 5 units below the previous one and is sized to its
    ''' content plus 10.
    ''' </summary>
    Private Sub NahrajList()
        Dim json As String = Language & "/Veliciny_Utlum/"
        Dim [global] As String = Language & "/Global/"

        TabPage1.Text = Translate([global] & "Node037", "Úroveň, útlum, zisk a výkon")

        CheckBox1.Text = Translate(json & "Check01", "Úroveň v dB")
        CheckBox2.Text = Translate(json & "Check02", "Úroveň v Np")
        CheckBox3.Text = Translate(json & "Check03", "Zesílení/zeslabení")
        CheckBox4.Text = Translate(json & "Check04", "Výkon")

        GroupBox1.Text = Translate([global] & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate([global] & "Group03", "Zadání")
        GroupBox3.Text = Translate([global] & "Group04", "Výsledek")


        If CheckBox1.Width < CheckBox2.Width Then
            CheckBox3.Left = CheckBox2.Left + CheckBox2.Width + 30
            CheckBox4.Left = CheckBox3.Left
        Else
            CheckBox3.Left = CheckBox1.Left + CheckBox1.Width + 30
            CheckBox4.Left = CheckBox3.Left
        End If

        ' GroupBox1's height comes from CheckBox2, the lower box of the first column.
        GroupBox1.Height = CheckBox2.Top + CheckBox2.Height + 10

        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox1.Top + InputBox1.Height + 10

        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox4.Top + InputBox4.Height + 10

        ' Panel2 is sized to enclose InputBox1's right edge and the bottom of GroupBox3.
        Panel2.Width = InputBox1.Left + InputBox1.Width + 10
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

    End Sub

    ''' <summary>
    ''' Saves the mode as 1–4 according to the first unchecked box, in the order
    ''' CheckBox1…CheckBox4; Modul_Load reads the same key.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cas As Byte

        If Not CheckBox1.Checked Then
            Cas = 1
        ElseIf Not CheckBox2.Checked Then
            Cas = 2
        ElseIf Not CheckBox3.Checked Then
            Cas = 3
        Else
            Cas = 4
        End If
        SaveSetting("Setting\Veliciny_Utlum", "Action", CStr(Cas))
    End Sub

    ''' <summary>
    ''' Order matters: captions and layout come first, then the saved mode, then the unit list with
    ''' pW selected, and finally Nastav so the labels match the mode. Unchecking a box here runs its
    ''' CheckedChanged handler, which reorders boxes and calls Checkit and Nastav.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(37)

        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        NahrajList()

        Dim Cas As String = CStr(ReadSetting("Setting\Veliciny_Utlum", "Action"))
        If Cas = "1" Then
            CheckBox1.Checked = False
        ElseIf Cas = "2" Then
            CheckBox2.Checked = False
        ElseIf Cas = "3" Then
            CheckBox3.Checked = False
        Else
            CheckBox4.Checked = False
        End If

        ' Item order must stay pW…GW, because KontrolaInputBox1 and Vypocet map SelectedIndex 0–7
        ' to 10^-12 … 10^9.
        With InputBox1.JednotkaCombo
            .Items.Add("pW")
            .Items.Add("nW")
            .Items.Add("μW")
            .Items.Add("mW")
            .Items.Add("W")
            .Items.Add("KW")
            .Items.Add("MW")
            .Items.Add("GW")
            .SelectedIndex = 0
        End With

        Nastav()

    End Sub

    Dim itm As Integer

    ''' <summary>
    ''' Applies the shared margins tLeft, tTop, tRight and tbottom and computes the printable area,
    ''' swapping paper width and height in landscape. Also resets the page counter itm.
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

    Private av As Integer
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim marginBounds As Rectangle = e.MarginBounds

        av += 1

        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias


        ' The title is centred vertically on the icon: half the icon height minus half the font
        ' height.
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, marginBounds.Left + ModulIcon.Width + 5, marginBounds.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))
        Dim destImageRect As New Rectangle(marginBounds.Left, marginBounds.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, destImageRect)
        Dim MyPen As Pen = New Pen(Color.Black, 3)
        e.Graphics.DrawLine(MyPen, marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5, marginBounds.Width + marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5)
        MyPen.Dispose()


        Y = marginBounds.Top + ModulIcon.Height + 30
        If TabControl1.SelectedTab.Name = "TabPage1" Then

            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            ' When CheckBox4 is unchecked the input is a power, so its unit comes from the combo
            ' text; otherwise it comes from the fixed unit label.
            If Not CheckBox4.Checked Then
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Else
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If
            Y += itemFont.Height + 20

            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.Vysledek.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y)

        End If

        Dim MyPen2 As Pen = New Pen(Color.Black, 1)
        ' The footer rule sits 28 units above the bottom margin and the footer text 22 units above
        ' it.
        e.Graphics.DrawLine(MyPen2, marginBounds.Left, marginBounds.Top + marginBounds.Height - 28, marginBounds.Width + marginBounds.Left, marginBounds.Top + marginBounds.Height - 28)
        MyPen2.Dispose()

        Dim sizF2 As SizeF
        sizF2 = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, marginBounds.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, marginBounds.Left, marginBounds.Top + marginBounds.Height - 22)

        sizF2 = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, marginBounds.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, marginBounds.Width + marginBounds.Left - (sizF2.Width), marginBounds.Top + marginBounds.Height - 22)

        itm += 1
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' A box the user unchecks moves to the end of boxes, and one the user checks moves to the
    ''' front; Checkit then checks the first three and unchecks the last. Example: from [1,2,3,4],
    ''' unchecking CheckBox2 gives [1,3,4,2], and checking it again gives [2,1,3,4] with CheckBox4
    ''' unchecked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckLogicBusy Then Return

        Dim box As CheckBox = DirectCast(sender, CheckBox)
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
    ''' Same reordering as the CheckBox1 handler.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckLogicBusy Then Return

        Dim box As CheckBox = DirectCast(sender, CheckBox)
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
    ''' Same reordering as the CheckBox1 handler.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckLogicBusy Then Return

        Dim box As CheckBox = DirectCast(sender, CheckBox)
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
    ''' Same reordering as the CheckBox1 handler.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckLogicBusy Then Return

        Dim box As CheckBox = DirectCast(sender, CheckBox)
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
