''' <summary>
''' A Windows Forms calculator for electrical work with two tabs. The first tab solves for power,
''' time or energy from the other two, and the second works out the cost of running a device per
''' day, week, month and year. The radio buttons trigger RadioChanged, which clears the inputs and
''' refills the unit combos to match the unknown. Each input box's Validating handler puts a range
''' error on its ErrorProvider, and Vypocet refuses to calculate while any of those errors is set.
''' The chosen tab, the chosen unknown and the last price are saved with SaveSetting and restored on
''' load, and the print handlers render the active tab's labels and values on one page.
''' </summary>
Public Class Veliciny_Prace
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#Region " Print "
    ' Tisk
    Dim pageWidth As Integer
    ''' <summary>
    ''' Printable width and height in hundredths of an inch: paper size minus margins, worked out in
    ''' BeginPrint with width and height swapped for landscape.
    ''' </summary>
    Dim pageHeight As Integer
    ''' <summary>
    ''' Only written by TiskMenu, from the landscape choice made in the print dialog.
    ''' </summary>
    Dim tLandscape As Boolean = True
    Dim MaxColums As Integer
    ''' <summary>
    ''' X1 is the left margin, where section headers are printed, and X2 = X1 + 30 indents the item
    ''' lines; both are set in BeginPrint before any page is drawn.
    ''' </summary>
    Dim X, X0, X01, X02, X1, X11, X2, W0, W1, W2 As Integer
    ''' <summary>
    ''' Running vertical pen position that PrintPage moves down after each printed line.
    ''' </summary>
    Dim Y As Integer
    ''' <summary>
    ''' Font of the page title that PrintPage draws beside the module icon.
    ''' </summary>
    Dim tableFont As New Drawing.Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Drawing.Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Drawing.Font("Arial", 10)
    Dim Korekce As Byte = 10
#End Region
    ' Zvolí vstupní údaje
    Private Sub RadioChanged()
        ' Vymaže textbox
        Smazat()
        ' Vymaže Combo1
        InputBox1.JednotkaCombo.Items.Clear()
        ' Both combos are emptied before refilling so items from the previous mode do not pile up.
        InputBox2.JednotkaCombo.Items.Clear()
        ' Podle RadioButton vybere zadávací jednotky
        If RadioButton1.Checked = True Then
            ' RadioButton1
            InputBox1.Popis.Text = RadioButton2.Text
            With InputBox1.JednotkaCombo
                .Items.Add("s")
                .Items.Add("h")
                ' Výchozí jednotka
                .SelectedIndex = 1
            End With
            InputBox2.Popis.Text = RadioButton3.Text
            With InputBox2.JednotkaCombo
                .Items.Add("mWs")
                .Items.Add("Ws")
                .Items.Add("Wh")
                .Items.Add("KWh")
                .Items.Add("MWh")
                .Items.Add("GWh")
                ' Výchozí jednotka
                .SelectedIndex = 2
            End With
            InputBox3.Popis.Text = RadioButton1.Text
            InputBox3.Jednotka.Text = "mW"
            ' The saved Action value of 1, 2 or 3 is read back in Modul_Load to check the same
            ' radio button again.
            SaveSetting("Setting\Veliciny_Prace", "Action", "1")
        ElseIf RadioButton2.Checked = True Then
            ' RadioButton2
            InputBox1.Popis.Text = RadioButton1.Text
            With InputBox1.JednotkaCombo
                .Items.Add("mW")
                .Items.Add("W")
                .Items.Add("KW")
                .Items.Add("MW")
                ' Výchozí jednotka
                .SelectedIndex = 0
            End With
            InputBox2.Popis.Text = RadioButton3.Text
            With InputBox2.JednotkaCombo
                .Items.Add("mWs")
                .Items.Add("Ws")
                .Items.Add("Wh")
                .Items.Add("KWh")
                .Items.Add("MWh")
                .Items.Add("GWh")
                ' Výchozí jednotka
                .SelectedIndex = 2
            End With
            InputBox3.Popis.Text = RadioButton2.Text
            InputBox3.Jednotka.Text = "h"
            SaveSetting("Setting\Veliciny_Prace", "Action", "2")
        Else
            ' RadioButton3
            InputBox1.Popis.Text = RadioButton1.Text
            With InputBox1.JednotkaCombo
                .Items.Add("mW")
                .Items.Add("W")
                .Items.Add("KW")
                .Items.Add("MW")
                ' Výchozí jednotka
                .SelectedIndex = 0
            End With
            InputBox2.Popis.Text = RadioButton2.Text
            With InputBox2.JednotkaCombo
                .Items.Add("s")
                .Items.Add("h")
                ' Výchozí jednotka
                .SelectedIndex = 1
            End With
            InputBox3.Popis.Text = RadioButton3.Text
            InputBox3.Jednotka.Text = "Wh"
            SaveSetting("Setting\Veliciny_Prace", "Action", "3")
        End If
    End Sub
    ' Kontrolování zadaných hodnot
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim GroupName As String = Language & "/Global/"
        ' An empty box is not an error here; Vypocet skips the calculation instead.
        If RN.Length = 0 Then Return True
        ' With RadioButton1 box 1 holds a time; otherwise it holds a power.
        If RadioButton1.Checked = True Then
            Try
                If InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    ' For hours the value is converted to seconds, e.g. 2 h becomes 7200; for
                    ' seconds RN keeps the entered text as it is.
                    RN = InputBox1.TextBox.Text * 3600
                End If
                ' 359996400 s is 99999 h × 3600, matching the limit in the message.
                If RN < 1 Or RN > 359996400 Then
                    StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 s; 99999 h"
                    Return False
                End If
            Catch
                StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 s; 99999 h"
                Return False
            End Try
        Else
            Try
                ' mW is divided by 1000 and KW and MW are multiplied up to watts, while index 1
                ' (W) is left unchanged; e.g. 5 KW gives 5000.
                If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox1.TextBox.Text / 1000
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox1.TextBox.Text * 1000
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox1.TextBox.Text * 1000000
                End If
                ' Accepts 0.001 W (1 mW) up to 999000000 W (999 MW).
                If RN < 0.001 Or RN > 999000000 Then
                    StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max") & ": 1 mW; 999 MW"
                    Return False
                End If
            Catch
                StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max") & ": 1 mW; 999 MW"
                Return False
            End Try
        End If
        Return True
    End Function
    ''' <summary>
    ''' Shows or clears the error icon for box 1 and returns focus to the box while the value is
    ''' invalid; Vypocet reads this error text back to block the calculation.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String
        If KontrolaInputBox1(InputBox1.TextBox.Text, StrError) = False Then
            Me.InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            Me.InputBox1.TextBox.Focus()
        Else
            Me.InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as KontrolaInputBox1 for box 2, which holds an energy unless RadioButton3 is
    ''' checked, in which case it holds a time.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim GroupName As String = Language & "/Global/"
        If RN.Length = 0 Then Return True
        ' Energy units are converted to watt-seconds, e.g. 2 KWh = 2 × 1000 × 3600 = 7200000 Ws;
        ' index 1 (Ws) is left unchanged.
        If RadioButton3.Checked = False Then
            Try
                If InputBox2.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox2.TextBox.Text / 1000
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox2.TextBox.Text * 3600
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox2.TextBox.Text * 1000 * 3600
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 4 Then
                    RN = InputBox2.TextBox.Text * 1000000 * 3600
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 5 Then
                    RN = InputBox2.TextBox.Text * 1000000000 * 3600
                End If
                ' 359996400000000000 Ws equals 99999 GWh (99999 × 10^9 × 3600).
                If RN < 0.001 Or RN > 359996400000000000 Then
                    StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mWs; 99999 GWh"
                    Return False
                End If
            Catch
                StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mWs; 99999 GWh"
                Return False
            End Try
        Else
            Try
                ' With energy as the unknown, box 2 is a time, and hours are turned into seconds
                ' against the same 1 s to 99999 h range as box 1.
                If InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox2.TextBox.Text * 3600
                End If
                If RN < 1 Or RN > 359996400 Then
                    StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 s; 99999 h"
                    Return False
                End If
            Catch
                StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 s; 99999 h"
                Return False
            End Try
        End If
        Return True
    End Function
    ''' <summary>
    ''' Validation feedback for box 2, read by Vypocet in the same way as for box 1.
    ''' </summary>
    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim StrError As String
        If KontrolaInputBox2(InputBox2.TextBox.Text, StrError) = False Then
            Me.InputBox2.ErrorProvider.SetError(InputBox2.TextBox, StrError)
            Me.InputBox2.TextBox.Focus()
        Else
            Me.InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If
    End Sub
    ' Kontrolování zadaných hodnot
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean
        ' Checks the device power on the cost tab in watts: KW × 1000 and MW × 1000000, index 0
        ' (W) unchanged, allowed from 1 W to 999 MW.
        Dim GroupName As String = Language & "/Global/"
        If RN.Length = 0 Then Return True
        Try
            If InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                RN = InputBox101.TextBox.Text * 1000
            ElseIf InputBox101.JednotkaCombo.SelectedIndex = 2 Then
                RN = InputBox101.TextBox.Text * 1000000
            End If
            If RN < 1 Or RN > 999000000 Then
                StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 W; 999 MW"
                Return False
            End If
        Catch
            StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 W; 999 MW"
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Shows or clears the range error for the cost-tab power input and keeps focus there while it
    ''' is invalid.
    ''' </summary>
    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim StrError As String
        If KontrolaInputBox101(InputBox101.TextBox.Text, StrError) = False Then
            Me.InputBox101.ErrorProvider.SetError(InputBox101.TextBox, StrError)
            Me.InputBox101.TextBox.Focus()
        Else
            Me.InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If
    End Sub
    Private Function KontrolaInputBox102(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim GroupName As String = Language & "/Global/"
        ' Operating hours per day must be above 0 and at most 24; a non-numeric entry makes the
        ' comparison throw and is reported the same way.
        If RN.Length = 0 Then Return True
        Try
            If RN <= 0 Or RN > 24 Then
                StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": >0 h; 24 h"
                Return False
            End If
        Catch
            StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": >0 h; 24 h"
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Validation feedback for the hours-per-day box.
    ''' </summary>
    Private Sub InputBox102_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating
        Dim StrError As String
        If KontrolaInputBox102(InputBox102.TextBox.Text, StrError) = False Then
            Me.InputBox102.ErrorProvider.SetError(InputBox102.TextBox, StrError)
            Me.InputBox102.TextBox.Focus()
        Else
            Me.InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Nothing)
        End If
    End Sub
    Private Function KontrolaInputBox103(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim GroupName As String = Language & "/Global/"
        ' The price per kilowatt-hour only has to be positive, so the message shows a lower bound
        ' and a dash in place of a maximum.
        If RN.Length = 0 Then Return True
        Try
            If RN <= 0 Then
                StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": >0 " & Translate(GroupName & "Currency", "Kč") & "; - " & Translate(GroupName & "Currency", "Kč")
                Return False
            End If
        Catch
            StrError = Translate(GroupName & "Info01", "Povolená hodnota (Min;Max)") & ": >0 " & Translate(GroupName & "Currency", "Kč") & "; - " & Translate(GroupName & "Currency", "Kč")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Validation feedback for the price box.
    ''' </summary>
    Private Sub InputBox103_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox103.Validating
        Dim StrError As String
        If KontrolaInputBox103(InputBox103.TextBox.Text, StrError) = False Then
            Me.InputBox103.ErrorProvider.SetError(InputBox103.TextBox, StrError)
            Me.InputBox103.TextBox.Focus()
        Else
            Me.InputBox103.ErrorProvider.SetError(InputBox103.TextBox, Nothing)
        End If
    End Sub
    ' Odstraní všechno
    Sub Smazat()
        ' Only the boxes of the currently selected tab are cleared; the other tab keeps its
        ' values.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Focus moves to the first input before its text is cleared, so the box that had focus
            ' runs its Validating first.
            InputBox1.Focus()
            InputBox1.TextBox.Text = String.Empty
            InputBox2.TextBox.Text = String.Empty
            InputBox3.Vysledek.Text = String.Empty
            ' Dodá focus na první zadávací hodnotu
            Panel2.Focus()
            InputBox1.Focus()
        Else
            InputBox101.Focus()
            InputBox101.TextBox.Text = String.Empty
            InputBox102.TextBox.Text = String.Empty
            InputBox104.Vysledek.Text = String.Empty
            InputBox105.Vysledek.Text = String.Empty
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty
            ' Dodá focus na první zadávací hodnotu
            Panel102.Focus()
            InputBox101.Focus()
        End If
    End Sub
    ' Výpočty
    Sub Vypocet()
        ' Computes the result for the selected tab. Errors left by the Validating handlers block
        ' the calculation with a message, and an empty input simply ends it.
        Dim GroupName As String = Language & "/Global/"
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Then
                MessageBox.Show(Translate(GroupName & "Info02", "Oprav všechny chyby") & ".", Translate(GroupName & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Both inputs must be filled in; otherwise nothing is computed and the old result
            ' stays.
            If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Then Exit Sub
            ' VR(0) holds box 1 converted to its base unit (seconds or watts) and VR(1) holds box
            ' 2 (watt-seconds or seconds).
            Dim VR(1) As Double
            Try
                If RadioButton1.Checked = True Then
                    Select Case InputBox1.JednotkaCombo.SelectedIndex
                        Case 0
                            VR(0) = InputBox1.TextBox.Text
                        Case 1
                            VR(0) = InputBox1.TextBox.Text * 3600
                    End Select
                    Select Case InputBox2.JednotkaCombo.SelectedIndex
                        Case 0
                            VR(1) = InputBox2.TextBox.Text / 1000
                        Case 1
                            VR(1) = InputBox2.TextBox.Text
                        Case 2
                            VR(1) = InputBox2.TextBox.Text * 3600
                        Case 3
                            VR(1) = InputBox2.TextBox.Text * 1000 * 3600
                        Case 4
                            VR(1) = InputBox2.TextBox.Text * 1000000 * 3600
                        Case 5
                            VR(1) = InputBox2.TextBox.Text * 1000000000 * 3600
                    End Select
                    ' Power = energy / time in watts, e.g. 1 KWh over 2 h gives 3600000 / 7200 =
                    ' 500 W.
                    Dim VYH As Double = VR(1) / VR(0)
                    Dim aT As Byte = 3
                    Dim nT As Byte = 6
                    Dim T As String = String.Empty
                    ' PrevJednotek receives the watt value with the bounds 3 and 6 and returns a
                    ' code in T that selects the unit shown; from 3 to 5 it picks mW, W or KW, and
                    ' anything else shows MW.
                    PrevJednotek(VYH, T, aT, nT)
                    ' Desetiny is the number format applied to every result on the form.
                    InputBox3.Vysledek.Text = Format(VYH, Desetiny)
                    If T = 3 Then
                        InputBox3.Jednotka.Text = "mW"
                    ElseIf T = 4 Then
                        InputBox3.Jednotka.Text = "W"
                    ElseIf T = 5 Then
                        InputBox3.Jednotka.Text = "KW"
                    Else
                        InputBox3.Jednotka.Text = "MW"
                    End If
                ElseIf RadioButton2.Checked = True Then
                    Select Case InputBox1.JednotkaCombo.SelectedIndex
                        Case 0
                            VR(0) = InputBox1.TextBox.Text / 1000
                        Case 1
                            VR(0) = InputBox1.TextBox.Text
                        Case 2
                            VR(0) = InputBox1.TextBox.Text * 1000
                        Case 3
                            VR(0) = InputBox1.TextBox.Text * 1000000
                    End Select
                    Select Case InputBox2.JednotkaCombo.SelectedIndex
                        Case 0
                            VR(1) = InputBox2.TextBox.Text / 1000
                        Case 1
                            VR(1) = InputBox2.TextBox.Text
                        Case 2
                            VR(1) = InputBox2.TextBox.Text * 3600
                        Case 3
                            VR(1) = InputBox2.TextBox.Text * 1000 * 3600
                        Case 4
                            VR(1) = InputBox2.TextBox.Text * 1000000 * 3600
                        Case 5
                            VR(1) = InputBox2.TextBox.Text * 1000000000 * 3600
                    End Select
                    ' Time = energy / power in seconds, e.g. 1 KWh at 100 W gives 3600000 / 100 =
                    ' 36000 s.
                    Dim VYH As Double = VR(1) / VR(0)
                    ' Results under one hour stay in seconds; otherwise they are divided by 3600,
                    ' so 36000 s shows as 10 h.
                    If VYH < 3600 Then
                        InputBox3.Vysledek.Text = Format(VYH, Desetiny)
                        InputBox3.Jednotka.Text = "s"
                    Else
                        InputBox3.Vysledek.Text = Format((VYH / 3600), Desetiny)
                        InputBox3.Jednotka.Text = "h"
                    End If
                ElseIf RadioButton3.Checked = True Then
                    Select Case InputBox1.JednotkaCombo.SelectedIndex
                        Case 0
                            VR(0) = InputBox1.TextBox.Text / 1000
                        Case 1
                            VR(0) = InputBox1.TextBox.Text
                        Case 2
                            VR(0) = InputBox1.TextBox.Text * 1000
                        Case 3
                            VR(0) = InputBox1.TextBox.Text * 1000000
                    End Select
                    Select Case InputBox2.JednotkaCombo.SelectedIndex
                        Case 0
                            VR(1) = InputBox2.TextBox.Text
                        Case 1
                            VR(1) = InputBox2.TextBox.Text * 3600
                    End Select
                    ' Energy = power × time in watt-seconds, e.g. 100 W for 2 h gives 100 × 7200 =
                    ' 720000 Ws.
                    Dim VYH As Double = VR(1) * VR(0)
                    ' Below 1000 Ws the result is shown in mWs or Ws, using code range 3 to 4 from
                    ' PrevJednotek.
                    If VYH < 1000 Then
                        Dim aT As Byte = 3
                        Dim nT As Byte = 4
                        Dim T As String = String.Empty
                        PrevJednotek(VYH, T, aT, nT)
                        InputBox3.Vysledek.Text = Format(VYH, Desetiny)
                        With InputBox3.Jednotka
                            If T = 3 Then
                                .Text = "mWs"
                            ElseIf T = 4 Then
                                .Text = "Ws"
                            End If
                        End With
                    Else
                        Dim aT As Byte = 4
                        Dim nT As Byte = 7
                        Dim T As String = String.Empty
                        ' Larger results are turned into watt-hours first (720000 Ws becomes 200
                        ' Wh), and PrevJednotek then picks from Wh up to GWh with codes 4 to 7.
                        VYH = VYH / 3600
                        PrevJednotek(VYH, T, aT, nT)
                        InputBox3.Vysledek.Text = Format(VYH, Desetiny)
                        With InputBox3.Jednotka
                            If T = 4 Then
                                .Text = "Wh"
                            ElseIf T = 5 Then
                                .Text = "KWh"
                            ElseIf T = 6 Then
                                .Text = "MWh"
                            ElseIf T = 7 Then
                                .Text = "GWh"
                            End If
                        End With
                    End If
                End If
            Catch E As Exception
                StandardChyba()
            End Try
        Else
            ' The cost tab checks all three of its own inputs; errors left on the first tab are
            ' ignored here.
            If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Or InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> "" Or InputBox103.ErrorProvider.GetError(InputBox103.TextBox) <> "" Then
                MessageBox.Show(Translate(GroupName & "Info02", "Oprav všechny chyby") & ".", Translate(GroupName & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If InputBox101.TextBox.Text = String.Empty Or InputBox102.TextBox.Text = String.Empty Or InputBox103.TextBox.Text = String.Empty Then Exit Sub
            Try
                ' M1 is the device power in kilowatts (W / 1000, KW unchanged, MW × 1000) because
                ' the price is given per kilowatt-hour.
                Dim M1 As Double
                Select Case InputBox101.JednotkaCombo.SelectedIndex
                    Case 0
                        M1 = InputBox101.TextBox.Text / 1000
                    Case 1
                        M1 = InputBox101.TextBox.Text
                    Case 2
                        M1 = InputBox101.TextBox.Text * 1000
                End Select
                ' Daily cost = kW × hours per day × price, e.g. 2000 W, 5 h and a price of 4 give
                ' 2 × 5 × 4 = 40.
                InputBox104.Vysledek.Text = Format((M1 * InputBox102.TextBox.Text * InputBox103.TextBox.Text), Desetiny)
                ' The week, month and year costs scale the daily cost by 7, 30 and 365 days, so
                ' the example gives 280, 1200 and 14600.
                InputBox105.Vysledek.Text = Format((M1 * InputBox102.TextBox.Text * InputBox103.TextBox.Text * 7), Desetiny)
                InputBox106.Vysledek.Text = Format((M1 * InputBox102.TextBox.Text * InputBox103.TextBox.Text * 30), Desetiny)
                InputBox107.Vysledek.Text = Format((M1 * InputBox102.TextBox.Text * InputBox103.TextBox.Text * 365), Desetiny)
            Catch E As Exception
                StandardChyba()
            End Try
        End If
    End Sub
    ' Tisk
    Sub TiskNahled()
        ' Opens a maximized, antialiased preview of PrintDocument1; the dialog is disposed in
        ' Finally even if showing it fails.
        Dim pd As New PrintPreviewDialog
        Try
            ' Zobrazí náhled
            pd.UseAntiAlias = True
            pd.Document = Me.PrintDocument1
            pd.WindowState = FormWindowState.Maximized
            pd.ShowDialog()
        Catch
            StandardChyba()
        Finally
            pd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints straight away with the document's current page settings, without showing a dialog.
    ''' </summary>
    Sub Tisk()
        Try
            Me.PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Prints only when the print dialog is confirmed with OK, after recording whether landscape
    ''' was chosen.
    ''' </summary>
    Sub TiskMenu()
        With PrintDialog1
            Try
                ' Otevře dialogové okno
                .ShowHelp = True
                .Document = Me.PrintDocument1
                Dim d As DialogResult = .ShowDialog
                ' Vytiskne
                If d = Windows.Forms.DialogResult.OK Then
                    tLandscape = Me.PrintDocument1.DefaultPageSettings.Landscape
                    Me.PrintDocument1.Print()
                End If
            Catch
                StandardChyba()
            End Try
        End With
    End Sub
    ' Nahraje český list
    Private Sub NahrajList()
        ' Sets every caption through Translate, which takes a language-prefixed key and a Czech
        ' fallback text, then sizes the group boxes and panels to fit their controls. The
        ' InputBox101 combo items are added without clearing the list first, so this is meant to
        ' run once per form load.
        Dim GroupName As String = Language & "/Veliciny_Prace/"
        Dim GroupNameGlobal As String = Language & "/Global/"
        TabPage1.Text = Translate(GroupNameGlobal & "Node024", "Elektrická práce")
        RadioButton1.Text = Translate(GroupName & "Radio01", "Elektrický výkon/příkon")
        RadioButton2.Text = Translate(GroupName & "Radio02", "Čas")
        RadioButton3.Text = Translate(GroupNameGlobal & "Node024", "Elektrická práce")
        GroupBox1.Text = Translate(GroupNameGlobal & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate(GroupNameGlobal & "Group03", "Zadání")
        GroupBox3.Text = Translate(GroupNameGlobal & "Group04", "Výsledek")
        InputBox3.Vysledek.Text = String.Empty

        ' List 2
        TabPage2.Text = Translate(GroupName & "TabPage02", "Náklady")
        GroupBox102.Text = Translate(GroupNameGlobal & "Group03", "Zadání")
        GroupBox103.Text = Translate(GroupNameGlobal & "Group04", "Výsledek")
        InputBox101.Popis.Text = Translate(GroupName & "Item01", "Příkon zařízení")
        With InputBox101.JednotkaCombo
            .Items.Add("W")
            .Items.Add("KW")
            .Items.Add("MW")
            ' Výchozí jednotka
            .SelectedIndex = 0
        End With
        InputBox102.Popis.Text = Translate(GroupName & "Item02", "Počet hodin provozu za den")
        InputBox102.Jednotka.Text = "h"
        InputBox103.Popis.Text = Translate(GroupName & "Item03", "Cena za jednu kilowatthodinu")
        InputBox103.Jednotka.Text = Translate(GroupNameGlobal & "Currency", "Kč")
        InputBox104.Popis.Text = Translate(GroupName & "Item04", "Náklady za den")
        InputBox104.Vysledek.Text = String.Empty
        InputBox104.Jednotka.Text = Translate(GroupNameGlobal & "Currency", "Kč")
        InputBox105.Popis.Text = Translate(GroupName & "Item05", "Náklady za týden")
        InputBox105.Vysledek.Text = String.Empty
        InputBox105.Jednotka.Text = Translate(GroupNameGlobal & "Currency", "Kč")
        InputBox106.Popis.Text = Translate(GroupName & "Item06", "Náklady za měsíc")
        InputBox106.Vysledek.Text = String.Empty
        InputBox106.Jednotka.Text = Translate(GroupNameGlobal & "Currency", "Kč")
        InputBox107.Popis.Text = Translate(GroupName & "Item07", "Náklady za rok")
        InputBox107.Vysledek.Text = String.Empty
        InputBox107.Jednotka.Text = Translate(GroupNameGlobal & "Currency", "Kč")
        'List 1
        ' Nastaví polohu a velikost zadávacích axcí
        GroupBox1.Height = RadioButton3.Top + RadioButton3.Height + 10
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox2.Top + InputBox2.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox3.Top + InputBox3.Height + 10
        Panel2.Width = InputBox1.Left + InputBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
        'list2
        ' Nastaví polohu a velikost zadávacích axcí
        GroupBox102.Height = InputBox103.Top + InputBox103.Height + 5
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
        GroupBox103.Height = InputBox107.Top + InputBox107.Height + 10
        Panel102.Width = InputBox101.Left + InputBox101.Width + 30
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
    End Sub
#Region " Form "
    ''' <summary>
    ''' Stores the price so Modul_Load can refill it next time; an empty price leaves the previously
    ''' saved value in place.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If InputBox103.TextBox.Text <> String.Empty Then SaveSetting("Setting\Veliciny_Prace", "Price", InputBox103.TextBox.Text)
    End Sub
    ''' <summary>
    ''' Attaches the MDI parent's shared icon and buttons, loads the captions, shows the needed
    ''' parts of each input box, then restores the saved price, tab and unknown.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Iconu
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(24)
        ' Předdefinované tlačítka
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls
        ' Nahraje popisy
        NahrajList()
        ' Viditelnost zadávacích axcí
        ' List 1
        'vstupy 1
        With InputBox1
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = True
        End With
        'vstupy 2
        With InputBox2
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = True
        End With
        'vysledky 1
        With InputBox3
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With
        'List 2
        'vstupy 1
        With InputBox101
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = True
        End With
        'vstupy 2
        With InputBox102
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = True
        End With
        'vstupy 3
        With InputBox103
            .Popis.Visible = True
            .TextBox.Visible = True
            ' The price is restored from the value saved in Me_FormClosing.
            .TextBox.Text = ReadSetting("Setting\Veliciny_Prace", "Price")
            .Jednotka.Visible = True
        End With
        'vysledky 1
        With InputBox104
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With
        'vysledky 2
        With InputBox105
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With
        'vysledky 3
        With InputBox106
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With
        'vysledky 4
        With InputBox107
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With
        ' Načte naposledy zvolený list
        If ReadSetting("Setting\Veliciny_Prace", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If
        ' Načte naposledy zvolenou funkci
        If ReadSetting("Setting\Veliciny_Prace", "Action") = "1" Then
            RadioButton1.Checked = True
        ElseIf ReadSetting("Setting\Veliciny_Prace", "Action") = "2" Then
            RadioButton2.Checked = True
        Else
            RadioButton3.Checked = True
        End If
    End Sub
#End Region
#Region " Print Events "
    ''' <summary>
    ''' Prepares each print job: it names the document after the module title, applies the shared
    ''' margins, works out the printable area and the two text columns, and resets the page counter.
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
        ' In landscape the paper's height spans the page horizontally, so width and height are
        ' swapped.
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
    ''' <summary>
    ''' al counts PrintPage calls and is never reset, while itm counts pages and is reset in
    ''' BeginPrint.
    ''' </summary>
    Dim al As Integer
    Dim itm As Integer
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Velikost aktivní oblasti
        Dim X_ByvalObject As Rectangle = e.MarginBounds
        al += 1
        ' Definuje vyhlazování fontu
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        ' Vytiskne jméno stránky horní odstavec
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' The title is centred vertically on the icon: icon top + icon height / 2 − font
            ' height / 2.
            e.Graphics.DrawString(Label1.Text, tableFont, System.Drawing.Brushes.Black, X_ByvalObject.Left + ModulIcon.Width + 5, X_ByvalObject.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        Else
            e.Graphics.DrawString(Label1.Text & " - " & TabControl1.SelectedTab.Text, tableFont, System.Drawing.Brushes.Black, X_ByvalObject.Left + ModulIcon.Width + 5, X_ByvalObject.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        End If
        ' Vykreslí obrázek modulu
        Dim X_ByvalObj As New Rectangle(X_ByvalObject.Left, X_ByvalObject.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, X_ByvalObj)
        ' Nakreslí čáru
        Dim Pero As New Pen(System.Drawing.Color.Black, 3)
        e.Graphics.DrawLine(Pero, X_ByvalObject.Left, X_ByvalObject.Top + ModulIcon.Height + 5, X_ByvalObject.Width + X_ByvalObject.Left, X_ByvalObject.Top + ModulIcon.Height + 5)
        Pero.Dispose()
        ' Nastaví počátek
        Y = X_ByvalObject.Top + ModulIcon.Height + 30
        'Výtisk
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y += (itemFont.Height + 20)
            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        Else
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)
            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & InputBox101.TextBox.Text & " " & InputBox101.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.TextBox.Text & " " & InputBox102.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox103.Popis.Text & ":   " & InputBox103.TextBox.Text & " " & InputBox103.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += (itemFont.Height + 20)
            e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y)
            Y += (itemFont.Height + 10)
            e.Graphics.DrawString(InputBox104.Popis.Text & ":   " & InputBox104.Vysledek.Text & " " & InputBox104.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox105.Popis.Text & ":   " & InputBox105.Vysledek.Text & " " & InputBox105.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox106.Popis.Text & ":   " & InputBox106.Vysledek.Text & " " & InputBox106.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox107.Popis.Text & ":   " & InputBox107.Vysledek.Text & " " & InputBox107.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        End If
        ' Nakreslí čáru
        Dim Pero1 As New Pen(System.Drawing.Color.Black, 1)
        ' The footer rule sits 28 units above the bottom margin, and the footer text 22 units
        ' above it.
        e.Graphics.DrawLine(Pero1, X_ByvalObject.Left, X_ByvalObject.Top + X_ByvalObject.Height - 28, X_ByvalObject.Width + X_ByvalObject.Left, X_ByvalObject.Top + X_ByvalObject.Height - 28)
        Pero1.Dispose()
        ' Vytisk dolní odstavec
        Dim Velikost As SizeF
        Velikost = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, X_ByvalObject.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, System.Drawing.Brushes.Black, X_ByvalObject.Left, X_ByvalObject.Top + X_ByvalObject.Height - 22)
        Velikost = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, X_ByvalObject.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, System.Drawing.Brushes.Black, X_ByvalObject.Width + X_ByvalObject.Left - Velikost.Width, X_ByvalObject.Top + X_ByvalObject.Height - 22)
        itm += 1
        ' The layout always fits on one page, so printing stops after this page.
        e.HasMorePages = False
    End Sub
#End Region
#Region " RadioButtons "
    ''' <summary>
    ''' CheckedChanged fires both for the button being unchecked and for the one being checked, so
    ''' the guard runs RadioChanged once per switch.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            RadioChanged()
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            RadioChanged()
        End If
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            RadioChanged()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Saves the index of the selected tab for Modul_Load; selecting a tab from code in Modul_Load
    ''' also raises this event.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Veliciny_Prace", "TabPage", e.TabPageIndex.ToString)
    End Sub
End Class
