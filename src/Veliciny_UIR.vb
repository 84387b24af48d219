''' <summary>
''' Solves Ohm's law and the power formula for four quantities: voltage (V), current (A), resistance
''' (Ω) and power (W). The two unchecked boxes name the given quantities, and the form computes the
''' other two plus the conductance. The CheckedChanged handlers reorder an ordered box list, and
''' Checkit then keeps exactly two boxes checked, after which Nastav relabels the fields and refills
''' the unit combos for that pair. The Validating handlers convert each input to one unit,
''' range-check it and record failures in each field's ErrorProvider, which Vypocet reads before it
''' computes and picks unit prefixes. The chosen pair is saved on close and replayed through the
''' checkboxes on load, and printing draws one page of inputs and results.
''' </summary>
Public Class Veliciny_UIR

    ''' <summary>
    ''' Holds the four checkboxes in priority order. Checkit checks the first two positions and
    ''' unchecks the last two, so the boxes at indexes 2 and 3 are always the two given quantities.
    ''' The handlers move a box the user just checked to the front and a box just unchecked to the
    ''' end before calling Checkit.
    ''' </summary>
    Private boxes As New ArrayList()
    ''' <summary>
    ''' True only while Checkit assigns Checked values, so that the CheckedChanged events those
    ''' assignments raise return at once instead of reordering boxes from inside Checkit.
    ''' </summary>
    Private CheckLogicBusy As Boolean = False

    ''' <summary>
    ''' Sets each box's state from its list position: indexes 0 and 1 become checked, and 2 and 3
    ''' become unchecked. For example, the order [CheckBox3, CheckBox1, CheckBox2, CheckBox4] leaves
    ''' CheckBox3 and CheckBox1 checked. The method relies on the list holding exactly four CheckBox
    ''' items, as the constructor sets up.
    ''' </summary>
    Private Sub Checkit()
        ' The guard is raised before any assignment, because each assignment that changes a box
        ' raises its CheckedChanged event synchronously.
        CheckLogicBusy = True
        Dim x As Integer = 0
        While x < 4
            DirectCast(boxes(x), CheckBox).Checked = (x < 2)
            x += 1
        End While
        CheckLogicBusy = False
    End Sub

    ''' <summary>
    ''' Fills boxes only after InitializeComponent has created the checkboxes. The starting order
    ''' CheckBox1 to CheckBox4 is what Checkit works from until a handler first reorders it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        boxes.Add(Me.CheckBox1)
        boxes.Add(Me.CheckBox2)
        boxes.Add(Me.CheckBox3)
        boxes.Add(Me.CheckBox4)
    End Sub
#Region "Variables"
    'Konstanty
    Private pageWidth As Integer
    Private pageHeight As Integer
    Private tLandscape As Boolean = True

    Private MaxColums As Integer
    ''' <summary>
    ''' X1 and X2 are set in BeginPrint to the left margin and to a 30-pixel indent from it, and
    ''' they serve as the x positions of headers and items in PrintPage.
    ''' </summary>
    Private X, X0, X01, X02, X1, X11, X2 As Integer
    Private W0, W1, W2 As Integer
    Private Y As Integer
    Private tableFont As Font = New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As Font = New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Private itemFont As Font = New Font("Arial", 10)
    Private Korekce As Byte = 10 'Předefinuji
    ''' <summary>
    ''' Reset to zero in BeginPrint and incremented once per printed page.
    ''' </summary>
    Private itm As Integer
    Private au As Integer
#End Region

    ''' <summary>
    ''' Relabels the form for the current unchecked pair. InputBox1 and InputBox2 become the two
    ''' given quantities and InputBox3 and InputBox4 the two results, tested in the same branch
    ''' order Vypocet uses, so each field means the same thing in both methods. It calls Smazat
    ''' first, so every change of pair discards earlier inputs and results. Where a quantity has
    ''' selectable units, the field shows its combo with the smallest unit at index 0 and hides the
    ''' fixed unit label.
    ''' </summary>
    Private Sub Nastav()
        Dim Str As String = Language & "/Veliciny_UIR/"
        Dim LB As ComboBox
        Smazat()
        ' Voltage and current are given, so resistance and power become the results in InputBox3
        ' and InputBox4.
        If (CheckBox1.Checked = False And CheckBox2.Checked = False) Then
            InputBox1.Popis.Text = Translate(Str & "Check01", "Napětí") & " [ U ]"
            InputBox1.Jednotka.Text = "V"
            InputBox1.Jednotka.Visible = True
            InputBox1.JednotkaCombo.Visible = False
            InputBox2.Popis.Text = Translate(Str & "Check02", "Proud") & " [ I ]"
            ' Index 0 (mA) is selected by default. The validators and Vypocet scale by this index,
            ' so the order of items here must match their conversions.
            LB = InputBox2.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("mA")
                .Items.Add("A")
                .SelectedIndex = 0
            End With
            InputBox2.Jednotka.Visible = False : InputBox2.JednotkaCombo.Visible = True
            InputBox3.Popis.Text = Translate(Str & "Check03", "Odpor") & " [ R ]"
            InputBox3.Jednotka.Text = "Ω"
            InputBox4.Popis.Text = Translate(Str & "Check04", "Výkon/příkon")
            InputBox4.Jednotka.Text = "W"
        ElseIf (CheckBox1.Checked = False And CheckBox3.Checked = False) Then
            InputBox1.Popis.Text = Translate(Str & "Check01", "Napětí") & " [ U ]"
            InputBox1.Jednotka.Text = "V"
            InputBox1.Jednotka.Visible = True
            InputBox1.JednotkaCombo.Visible = False
            InputBox2.Popis.Text = Translate(Str & "Check03", "Odpor") & " [ R ]"
            LB = InputBox2.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("Ω")
                .Items.Add("KΩ")
                .Items.Add("MΩ")
                .SelectedIndex = 0
            End With
            InputBox2.Jednotka.Visible = False : InputBox2.JednotkaCombo.Visible = True
            InputBox3.Popis.Text = Translate(Str & "Check02", "Proud") & " [ I ]"
            InputBox3.Jednotka.Text = "mA"
            InputBox4.Popis.Text = Translate(Str & "Check04", "Výkon/příkon")
            InputBox4.Jednotka.Text = "W"
        ElseIf (CheckBox1.Checked = False And CheckBox4.Checked = False) Then
            InputBox1.Popis.Text = Translate(Str & "Check01", "Napětí") & " [ U ]"
            InputBox1.Jednotka.Text = "V"
            InputBox1.Jednotka.Visible = True
            InputBox1.JednotkaCombo.Visible = False
            InputBox2.Popis.Text = Translate(Str & "Check04", "Výkon/příkon")
            LB = InputBox2.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("mW")
                .Items.Add("W")
                .Items.Add("KW")
                .Items.Add("MW")
                .SelectedIndex = 0
            End With
            InputBox2.Jednotka.Visible = False : InputBox2.JednotkaCombo.Visible = True
            InputBox3.Popis.Text = Translate(Str & "Check02", "Proud") & " [ I ]"
            InputBox3.Jednotka.Text = "mA"
            InputBox4.Popis.Text = Translate(Str & "Check03", "Odpor") & " [ R ]"
            InputBox4.Jednotka.Text = "Ω"
        ElseIf (CheckBox2.Checked = False And CheckBox3.Checked = False) Then
            InputBox1.Popis.Text = Translate(Str & "Check02", "Proud") & " [ I ]"
            LB = InputBox1.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("mA")
                .Items.Add("A")
                .SelectedIndex = 0
            End With
            InputBox1.Jednotka.Visible = False : InputBox1.JednotkaCombo.Visible = True
            InputBox2.Popis.Text = Translate(Str & "Check03", "Odpor") & " [ R ]"
            LB = InputBox2.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("Ω")
                .Items.Add("KΩ")
                .Items.Add("MΩ")
                .SelectedIndex = 0
            End With
            InputBox2.Jednotka.Visible = False : InputBox2.JednotkaCombo.Visible = True
            InputBox3.Popis.Text = Translate(Str & "Check01", "Napětí") & " [ U ]"
            InputBox3.Jednotka.Text = "V"
            InputBox4.Popis.Text = Translate(Str & "Check04", "Výkon/příkon")
            InputBox4.Jednotka.Text = "W"
        ElseIf (CheckBox2.Checked = False And CheckBox4.Checked = False) Then
            InputBox1.Popis.Text = Translate(Str & "Check02", "Proud") & " [ I ]"
            LB = InputBox1.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("mA")
                .Items.Add("A")
                .SelectedIndex = 0
            End With
            InputBox1.Jednotka.Visible = False : InputBox1.JednotkaCombo.Visible = True
            InputBox2.Popis.Text = Translate(Str & "Check04", "Výkon/příkon")
            LB = InputBox2.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("mW")
                .Items.Add("W")
                .Items.Add("KW")
                .Items.Add("MW")
                .SelectedIndex = 0
            End With
            InputBox2.Jednotka.Visible = False : InputBox2.JednotkaCombo.Visible = True
            InputBox3.Popis.Text = Translate(Str & "Check01", "Napětí") & " [ U ]"
            InputBox3.Jednotka.Text = "V"
            InputBox4.Popis.Text = Translate(Str & "Check03", "Odpor") & " [ R ]"
            InputBox4.Jednotka.Text = "Ω"
        Else
            InputBox1.Popis.Text = Translate(Str & "Check03", "Odpor") & " [ R ]"
            LB = InputBox1.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("Ω")
                .Items.Add("KΩ")
                .Items.Add("MΩ")
                .SelectedIndex = 0
            End With
            InputBox1.Jednotka.Visible = False : InputBox1.JednotkaCombo.Visible = True
            InputBox2.Popis.Text = Translate(Str & "Check04", "Výkon/příkon")
            LB = InputBox2.JednotkaCombo
            With LB
                .Items.Clear()
                .Items.Add("mW")
                .Items.Add("W")
                .Items.Add("KW")
                .Items.Add("MW")
                .SelectedIndex = 0
            End With
            InputBox2.Jednotka.Visible = False : InputBox2.JednotkaCombo.Visible = True
            InputBox3.Popis.Text = Translate(Str & "Check01", "Napětí") & " [ U ]"
            InputBox3.Jednotka.Text = "V"
            InputBox4.Popis.Text = Translate(Str & "Check02", "Proud") & " [ I ]"
            InputBox4.Jednotka.Text = "mA"
        End If
    End Sub

    ''' <summary>
    ''' Range-checks the first input for whichever quantity Nastav put there, after converting the
    ''' text to the smallest unit. It returns True for empty text. Otherwise it returns False with
    ''' StrError set to the allowed range when the text does not convert to a number or falls
    ''' outside that range. The branch depends only on CheckBox1 and CheckBox2, which under the
    ''' two-checked rule is enough to tell voltage, current and resistance apart.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Str As String = Language & "/Global/"
        ' Empty input passes so a field can stay blank while the user types elsewhere; Vypocet
        ' skips the calculation while either field is empty.
        If RN.Length = 0 Then
            Return True : Exit Function
        End If
        Dim IntRN As Double
        If CheckBox1.Checked = False Then 'U
            Try
                ' This is an implicit String-to-Double conversion. Non-numeric text throws and
                ' reaches the Catch, which reports the same range message.
                IntRN = RN
                If IntRN < 1 Or IntRN > 99999 Then
                    StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                    Return False : Exit Function
                End If
            Catch
                StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                Return False : Exit Function
            End Try
        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then 'I
            Try
                If InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox1.TextBox.Text * 1000
                End If
                IntRN = RN
                If IntRN < 1 Or IntRN > 99000 Then
                    StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 99 A"
                    Return False : Exit Function
                End If
            Catch
                StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 99 A"
                Return False : Exit Function
            End Try
        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then 'R
            Try
                If InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox1.TextBox.Text * 1000
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox1.TextBox.Text * 1000000
                End If
                IntRN = RN
                If IntRN < 0.01 Or IntRN > 999 * 1000 * 1000 Then
                    StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 0,01 Ω; 999 MΩ"
                    Return False : Exit Function
                End If
            Catch
                StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 0,01 Ω; 999 MΩ"
                Return False : Exit Function
            End Try
        End If
        Return True  'Vše v pořádku
    End Function

    ''' <summary>
    ''' Shows or clears the error marker beside the first input. On failure it pulls the cursor back
    ''' with Focus, and e.Cancel is left unset. Vypocet refuses to calculate while the marker text
    ''' is non-empty.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String = Nothing
        If KontrolaInputBox1(InputBox1.TextBox.Text, StrError) = False Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            InputBox1.TextBox.Focus()
            Exit Sub
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same scheme for the second input but branches on CheckBox3 and CheckBox4. Both
    ''' checked means current is given, only CheckBox4 checked means resistance, and CheckBox4
    ''' unchecked means power. Current is tested in milliamps, resistance in ohms and power in
    ''' watts.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Str As String = Language & "/Global/"
        If RN.Length = 0 Then
            Return True : Exit Function
        End If
        Dim IntRN As Double
        ' The unchecked pair is CheckBox1 and CheckBox2, so InputBox2 holds current; an entry of
        ' 0.5 A is tested as 500 mA.
        If CheckBox4.Checked = True And CheckBox3.Checked = True Then 'P=U x I
            Try
                If InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox2.TextBox.Text * 1000
                End If
                IntRN = RN
                If IntRN < 1 Or IntRN > 99 * 1000 Then
                    StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 99 A"
                    Return False : Exit Function
                End If
            Catch
                StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 99 A"
                Return False : Exit Function
            End Try
        ElseIf CheckBox4.Checked = True And CheckBox3.Checked = False Then 'P= I^2 x R
            Try
                If InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox2.TextBox.Text * 1000
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox2.TextBox.Text * 1000000
                End If
                IntRN = RN
                If IntRN < 0.01 Or IntRN > 999 * 1000 * 1000 Then
                    StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 0,01 Ω; 999 MΩ"
                    Return False : Exit Function
                End If
            Catch
                StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 0,01 Ω; 999 MΩ"
                Return False : Exit Function
            End Try
        ElseIf CheckBox4.Checked = False Then
            Try
                If InputBox2.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox2.TextBox.Text / 1000
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox2.TextBox.Text * 1000
                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 3 Then
                    RN = InputBox2.TextBox.Text * 1000000
                End If
                IntRN = RN
                ' The floor of 0.001 W is the 1 mW minimum named in the message.
                If IntRN < 0.001 Or IntRN > 999 * 1000 * 1000 Then
                    StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 1 mW; 999 MW"
                    Return False : Exit Function
                End If
            Catch
                StrError = Translate(Str & "Info01", "Povolená hodnota (Min;Max") & ": 1 mW; 999 MW"
                Return False : Exit Function
            End Try
        End If
        Return True  'Vše v pořádku
    End Function

    ''' <summary>
    ''' Marks or clears the second input in the same way as the first, and its marker also blocks
    ''' Vypocet.
    ''' </summary>
    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim StrError As String = Nothing
        If KontrolaInputBox2(InputBox2.TextBox.Text, StrError) = False Then
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, StrError)
            InputBox2.TextBox.Focus()
            Exit Sub
        Else
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clears both inputs and all three results. Nastav calls it on every change of pair, so no
    ''' value entered for the old layout stays in a field that now means another quantity.
    ''' </summary>
    Public Sub Smazat()
        'Nastaví změny pro smazání textu
        InputBox1.Focus()
        InputBox1.TextBox.Text = String.Empty : InputBox2.TextBox.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty : InputBox4.Vysledek.Text = String.Empty
        InputBox5.Vysledek.Text = String.Empty
        ' Focus ends on InputBox1, leaving the cursor in the first input.
        Panel2.Focus() : InputBox1.Focus()
    End Sub

    ''' <summary>
    ''' Computes the two unknown quantities and the conductance from the two inputs. It stops with a
    ''' message while either input carries an error marker and does nothing while either input is
    ''' empty. It then takes the branch matching Nastav's layout, converts the inputs to A, Ω or W,
    ''' computes the results, and for each result calls PrevJednotek before formatting it. Any
    ''' exception ends in StandardChyba.
    ''' </summary>
    Public Sub Vypocet()
        Dim Str As String = Language & "/Global/"

        Try

            Dim ValueOut(2) As Double
            Dim Value(1) As Double

            'Kontroluji vstupní hodnoty
            Dim C1 As Boolean = False Or CBool(InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "")
            Dim C2 As Boolean = False Or CBool(InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "")
            If C1 = True Or C2 = True Then
                MessageBox.Show(Translate(Str & "Info02", "Oprav všechny chyby") & ".", Translate(Str & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Without both inputs there is nothing to compute, so the method returns without a
            ' message.
            If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Then Exit Sub
            Dim StrPrev As String
            Dim Stupen As Byte, Stupen2 As Byte
            ' Voltage and current are given. For example, 12 V and 500 mA give I = 0.5 A, R = 12 /
            ' 0.5 = 24 Ω, P = 12 * 0.5 = 6 W and G = 1 / 24 ≈ 0.0417 S.
            If (CheckBox1.Checked = False And CheckBox2.Checked = False) Then  'U, I
                Select Case InputBox2.JednotkaCombo.SelectedIndex
                    Case 0 : Value(0) = InputBox2.TextBox.Text / 1000
                    Case 1 : Value(0) = InputBox2.TextBox.Text
                End Select
                ValueOut(0) = (InputBox1.TextBox.Text / Value(0)) 'R
                ValueOut(1) = (InputBox1.TextBox.Text * Value(0)) 'P
                ValueOut(2) = 1 / ValueOut(0)
                ' From the label mappings below, the step numbers are 0 p, 1 n, 2 μ, 3 m, 4 the
                ' base unit, 5 K and 6 M. Stupen and Stupen2 give the lowest and highest step that
                ' the mapping after the call handles, here 4 to 6 for Ω to MΩ.
                Stupen = 4 : Stupen2 = 6 : StrPrev = String.Empty
                ' The value is formatted only after this call, so whatever PrevJednotek leaves in
                ' ValueOut(0) is what the field shows, and the step it leaves in StrPrev picks the
                ' label.
                PrevJednotek(ValueOut(0), StrPrev, Stupen, Stupen2)
                InputBox3.Vysledek.Text = Format(ValueOut(0), Desetiny)
                ' StrPrev is a String compared with numbers, so VB converts it to a number for
                ' each test.
                If StrPrev = 4 Then
                    InputBox3.Jednotka.Text = "Ω"
                ElseIf StrPrev = 5 Then
                    InputBox3.Jednotka.Text = "KΩ"
                ElseIf StrPrev = 6 Then
                    InputBox3.Jednotka.Text = "MΩ"
                End If

                ' Power is labelled from mW up to MW, which is steps 3 to 6.
                Stupen = 3 : Stupen2 = 6 : StrPrev = String.Empty
                PrevJednotek(ValueOut(1), StrPrev, Stupen, Stupen2)
                InputBox4.Vysledek.Text = Format(ValueOut(1), Desetiny)
                If StrPrev = 3 Then
                    InputBox4.Jednotka.Text = "mW"
                ElseIf StrPrev = 4 Then
                    InputBox4.Jednotka.Text = "W"
                ElseIf StrPrev = 5 Then
                    InputBox4.Jednotka.Text = "KW"
                ElseIf StrPrev = 6 Then
                    InputBox4.Jednotka.Text = "MW"
                End If

                ' Conductance is labelled from pS up to S, which is steps 0 to 4; no step above S
                ' is mapped.
                Stupen = 0 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(2), StrPrev, Stupen, Stupen2)
                InputBox5.Vysledek.Text = Format(ValueOut(2), Desetiny)
                If StrPrev = 0 Then
                    InputBox5.Jednotka.Text = "pS"
                ElseIf StrPrev = 1 Then
                    InputBox5.Jednotka.Text = "nS"
                ElseIf StrPrev = 2 Then
                    InputBox5.Jednotka.Text = "μS"
                ElseIf StrPrev = 3 Then
                    InputBox5.Jednotka.Text = "mS"
                ElseIf StrPrev = 4 Then
                    InputBox5.Jednotka.Text = "S"
                End If

            ElseIf (CheckBox1.Checked = False And CheckBox3.Checked = False) Then 'U, R
                Select Case InputBox2.JednotkaCombo.SelectedIndex
                    Case 0 : Value(0) = InputBox2.TextBox.Text
                    Case 1 : Value(0) = InputBox2.TextBox.Text * 1000
                    Case 2 : Value(0) = InputBox2.TextBox.Text * 1000000
                End Select
                ValueOut(0) = (InputBox1.TextBox.Text / Value(0))  'I
                ValueOut(1) = (InputBox1.TextBox.Text * ValueOut(0)) 'P
                ValueOut(2) = 1 / Value(0)
                ' Current is labelled only as mA or A, which is steps 3 to 4.
                Stupen = 3 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(0), StrPrev, Stupen, Stupen2)
                InputBox3.Vysledek.Text = Format(ValueOut(0), Desetiny)
                If StrPrev = 3 Then
                    InputBox3.Jednotka.Text = "mA"
                ElseIf StrPrev = 4 Then
                    InputBox3.Jednotka.Text = "A"
                End If

                Stupen = 3 : Stupen2 = 6 : StrPrev = String.Empty
                PrevJednotek(ValueOut(1), StrPrev, Stupen, Stupen2)
                InputBox4.Vysledek.Text = Format(ValueOut(1), Desetiny)
                If StrPrev = 3 Then
                    InputBox4.Jednotka.Text = "mW"
                ElseIf StrPrev = 4 Then
                    InputBox4.Jednotka.Text = "W"
                ElseIf StrPrev = 5 Then
                    InputBox4.Jednotka.Text = "KW"
                ElseIf StrPrev = 6 Then
                    InputBox4.Jednotka.Text = "MW"
                End If

                Stupen = 0 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(2), StrPrev, Stupen, Stupen2)
                InputBox5.Vysledek.Text = Format(ValueOut(2), Desetiny)
                If StrPrev = 0 Then
                    InputBox5.Jednotka.Text = "pS"
                ElseIf StrPrev = 1 Then
                    InputBox5.Jednotka.Text = "nS"
                ElseIf StrPrev = 2 Then
                    InputBox5.Jednotka.Text = "μS"
                ElseIf StrPrev = 3 Then
                    InputBox5.Jednotka.Text = "mS"
                ElseIf StrPrev = 4 Then
                    InputBox5.Jednotka.Text = "S"
                End If

            ElseIf (CheckBox1.Checked = False And CheckBox4.Checked = False) Then 'U, P
                Select Case InputBox2.JednotkaCombo.SelectedIndex
                    Case 0 : Value(0) = InputBox2.TextBox.Text / 1000
                    Case 1 : Value(0) = InputBox2.TextBox.Text
                    Case 2 : Value(0) = InputBox2.TextBox.Text * 1000
                    Case 3 : Value(0) = InputBox2.TextBox.Text * 1000000
                End Select
                ValueOut(0) = (Value(0) / InputBox1.TextBox.Text) 'I
                ValueOut(1) = (InputBox1.TextBox.Text / ValueOut(0)) 'R
                ValueOut(2) = 1 / ValueOut(1)
                Stupen = 3 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(0), StrPrev, Stupen, Stupen2)
                InputBox3.Vysledek.Text = Format(ValueOut(0), Desetiny)
                If StrPrev = 3 Then
                    InputBox3.Jednotka.Text = "mA"
                ElseIf StrPrev = 4 Then
                    InputBox3.Jednotka.Text = "A"
                End If

                ' In this layout resistance goes to InputBox4, matching Nastav, so its label uses
                ' the Ω steps 4 to 6.
                Stupen = 4 : Stupen2 = 6 : StrPrev = String.Empty
                PrevJednotek(ValueOut(1), StrPrev, Stupen, Stupen2)
                InputBox4.Vysledek.Text = Format(ValueOut(1), Desetiny)
                If StrPrev = 4 Then
                    InputBox4.Jednotka.Text = "Ω"
                ElseIf StrPrev = 5 Then
                    InputBox4.Jednotka.Text = "KΩ"
                ElseIf StrPrev = 6 Then
                    InputBox4.Jednotka.Text = "MΩ"
                End If

                Stupen = 0 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(2), StrPrev, Stupen, Stupen2)
                InputBox5.Vysledek.Text = Format(ValueOut(2), Desetiny)
                If StrPrev = 0 Then
                    InputBox5.Jednotka.Text = "pS"
                ElseIf StrPrev = 1 Then
                    InputBox5.Jednotka.Text = "nS"
                ElseIf StrPrev = 2 Then
                    InputBox5.Jednotka.Text = "μS"
                ElseIf StrPrev = 3 Then
                    InputBox5.Jednotka.Text = "mS"
                ElseIf StrPrev = 4 Then
                    InputBox5.Jednotka.Text = "S"
                End If

            ElseIf (CheckBox2.Checked = False And CheckBox3.Checked = False) Then 'I, R
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0 : Value(0) = InputBox1.TextBox.Text / 1000
                    Case 1 : Value(0) = InputBox1.TextBox.Text
                End Select
                Select Case InputBox2.JednotkaCombo.SelectedIndex
                    Case 0 : Value(1) = InputBox2.TextBox.Text
                    Case 1 : Value(1) = InputBox2.TextBox.Text * 1000
                    Case 2 : Value(1) = InputBox2.TextBox.Text * 1000000
                End Select
                ValueOut(0) = Value(0) * Value(1) 'U
                ValueOut(1) = ValueOut(0) * Value(0) 'P
                ValueOut(2) = 1 / Value(1)
                ' Voltage is written without PrevJednotek, so it always appears in volts under the
                ' V label that Nastav set.
                InputBox3.Vysledek.Text = Format(ValueOut(0), Desetiny)
                Stupen = 3 : Stupen2 = 6 : StrPrev = String.Empty
                PrevJednotek(ValueOut(1), StrPrev, Stupen, Stupen2)
                InputBox4.Vysledek.Text = Format(ValueOut(1), Desetiny)
                If StrPrev = 3 Then
                    InputBox4.Jednotka.Text = "mW"
                ElseIf StrPrev = 4 Then
                    InputBox4.Jednotka.Text = "W"
                ElseIf StrPrev = 5 Then
                    InputBox4.Jednotka.Text = "KW"
                ElseIf StrPrev = 6 Then
                    InputBox4.Jednotka.Text = "MW"
                End If

                Stupen = 0 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(2), StrPrev, Stupen, Stupen2)
                InputBox5.Vysledek.Text = Format(ValueOut(2), Desetiny)
                If StrPrev = 0 Then
                    InputBox5.Jednotka.Text = "pS"
                ElseIf StrPrev = 1 Then
                    InputBox5.Jednotka.Text = "nS"
                ElseIf StrPrev = 2 Then
                    InputBox5.Jednotka.Text = "μS"
                ElseIf StrPrev = 3 Then
                    InputBox5.Jednotka.Text = "mS"
                ElseIf StrPrev = 4 Then
                    InputBox5.Jednotka.Text = "S"
                End If

            ElseIf (CheckBox2.Checked = False And CheckBox4.Checked = False) Then 'I, P
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0 : Value(0) = InputBox1.TextBox.Text / 1000
                    Case 1 : Value(0) = InputBox1.TextBox.Text
                End Select
                Select Case InputBox2.JednotkaCombo.SelectedIndex
                    Case 0 : Value(1) = InputBox2.TextBox.Text / 1000
                    Case 1 : Value(1) = InputBox2.TextBox.Text
                    Case 2 : Value(1) = InputBox2.TextBox.Text * 1000
                    Case 3 : Value(1) = InputBox2.TextBox.Text * 1000000
                End Select
                ValueOut(0) = Value(1) / Value(0) 'U
                ' Resistance is the voltage divided by the current a second time, so R = P / I².
                ValueOut(1) = ValueOut(0) / Value(0) 'R
                ValueOut(2) = 1 / ValueOut(1)

                InputBox3.Vysledek.Text = Format(ValueOut(0), Desetiny)
                Stupen = 4 : Stupen2 = 6 : StrPrev = String.Empty
                PrevJednotek(ValueOut(1), StrPrev, Stupen, Stupen2)
                InputBox4.Vysledek.Text = Format(ValueOut(1), Desetiny)
                If StrPrev = 4 Then
                    InputBox4.Jednotka.Text = "Ω"
                ElseIf StrPrev = 5 Then
                    InputBox4.Jednotka.Text = "KΩ"
                ElseIf StrPrev = 6 Then
                    InputBox4.Jednotka.Text = "MΩ"
                End If

                Stupen = 0 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(2), StrPrev, Stupen, Stupen2)
                InputBox5.Vysledek.Text = Format(ValueOut(2), Desetiny)
                If StrPrev = 0 Then
                    InputBox5.Jednotka.Text = "pS"
                ElseIf StrPrev = 1 Then
                    InputBox5.Jednotka.Text = "nS"
                ElseIf StrPrev = 2 Then
                    InputBox5.Jednotka.Text = "μS"
                ElseIf StrPrev = 3 Then
                    InputBox5.Jednotka.Text = "mS"
                ElseIf StrPrev = 4 Then
                    InputBox5.Jednotka.Text = "S"
                End If

            Else 'R, P
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0 : Value(0) = InputBox1.TextBox.Text
                    Case 1 : Value(0) = InputBox1.TextBox.Text * 1000
                    Case 2 : Value(0) = InputBox1.TextBox.Text * 1000000
                End Select
                Select Case InputBox2.JednotkaCombo.SelectedIndex
                    Case 0 : Value(1) = InputBox2.TextBox.Text / 1000
                    Case 1 : Value(1) = InputBox2.TextBox.Text
                    Case 2 : Value(1) = InputBox2.TextBox.Text * 1000
                    Case 3 : Value(1) = InputBox2.TextBox.Text * 1000000
                End Select
                ValueOut(0) = Math.Sqrt(Value(0) * Value(1))
                ' In this layout current lands in InputBox4, so its label uses the mA to A steps.
                ValueOut(1) = ValueOut(0) / Value(0)
                ValueOut(2) = 1 / Value(0)
                InputBox3.Vysledek.Text = Format(ValueOut(0), Desetiny)
                Stupen = 3 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(1), StrPrev, Stupen, Stupen2)
                InputBox4.Vysledek.Text = Format(ValueOut(1), Desetiny)
                If StrPrev = 3 Then
                    InputBox4.Jednotka.Text = "mA"
                ElseIf StrPrev = 4 Then
                    InputBox4.Jednotka.Text = "A"
                End If

                Stupen = 0 : Stupen2 = 4 : StrPrev = String.Empty
                PrevJednotek(ValueOut(2), StrPrev, Stupen, Stupen2)
                InputBox5.Vysledek.Text = Format(ValueOut(2), Desetiny)
                If StrPrev = 0 Then
                    InputBox5.Jednotka.Text = "pS"
                ElseIf StrPrev = 1 Then
                    InputBox5.Jednotka.Text = "nS"
                ElseIf StrPrev = 2 Then
                    InputBox5.Jednotka.Text = "μS"
                ElseIf StrPrev = 3 Then
                    InputBox5.Jednotka.Text = "mS"
                ElseIf StrPrev = 4 Then
                    InputBox5.Jednotka.Text = "S"
                End If

            End If
        Catch ex As Exception
            StandardChyba()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Shows a maximised, anti-aliased preview of PrintDocument1. The dialog is created on each
    ''' call and disposed in Finally, whether or not showing it failed.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PPV As New PrintPreviewDialog
        Try
            PPV.UseAntiAlias = True
            PPV.Document = Me.PrintDocument1
            PPV.WindowState = FormWindowState.Maximized
            PPV.ShowDialog()
        Catch
            StandardChyba()
        Finally 'Důležité 
            PPV.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints at once with the current page settings and shows no dialog.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the printer and its settings. Only on OK is the landscape choice copied
    ''' to tLandscape and the document printed, so Cancel prints nothing.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1

            Dim TiskDial As DialogResult = PrintDialog1.ShowDialog()
            If TiskDial = Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the translated captions from the language key paths, then lays the controls out around
    ''' their new text widths. The group boxes are stacked top to bottom with 5-pixel gaps, each
    ''' sized to its last child plus 10 pixels. Panel2 is then grown to enclose the picture and the
    ''' bottom group box.
    ''' </summary>
    Private Sub NahrajList()
        Dim Str As String = Language & "/Veliciny_UIR/"
        Dim Str1 As String = Language & "/Global/"
        TabPage1.Text = Translate(Str1 & "Node030", "Ohmův zákon")
        CheckBox1.Text = Translate(Str & "Check01", "Napětí")
        CheckBox2.Text = Translate(Str & "Check02", "Proud")
        CheckBox3.Text = Translate(Str & "Check03", "Odpor")
        CheckBox4.Text = Translate(Str & "Check04", "Výkon/příkon")
        InputBox5.Popis.Text = Translate(Str & "Item05", "Vodivost") : InputBox5.Jednotka.Text = "pS"


        GroupBox1.Text = Translate(Str1 & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate(Str1 & "Group03", "Zadání")
        GroupBox3.Text = Translate(Str1 & "Group04", "Výsledek")

        'Přesun
        If CheckBox1.Width >= CheckBox2.Width Then
            CheckBox3.Left = (CheckBox1.Left + CheckBox1.Width) + 30
            CheckBox4.Left = CheckBox3.Left
        Else
            CheckBox3.Left = (CheckBox2.Left + CheckBox2.Width) + 30
            CheckBox4.Left = CheckBox3.Left
        End If


        GroupBox1.Height = CheckBox2.Top + CheckBox2.Height + 10

        ' The anchor is set to top-left before the box is resized and moved, so that later
        ' resizing of the parent does not stretch it.
        GroupBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox2.Top + InputBox2.Height + 10
        GroupBox2.Width = InputBox1.Left + InputBox1.Width + 10

        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox5.Top + InputBox5.Height + 10
        ' This centres the picture over the combined span of GroupBox2, the 5-pixel gap and
        ' GroupBox3, then shifts it 5 pixels lower. For example, heights of 100, 80 and 60 give a
        ' top at GroupBox2.Top + 5 + 20 + 2.5 + 30, or Top + 57.5, which CInt rounds.
        PictureBox1.Location = New Point((GroupBox2.Left + GroupBox2.Width) + 10, CInt(GroupBox2.Top + 5 + ((GroupBox2.Height - PictureBox1.Height) / 2) + 2.5 + (GroupBox3.Height / 2)))
        GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox3.Width = GroupBox2.Width

        ' Panel2's size follows the right edge of the picture and the bottom of GroupBox3, each
        ' plus 5 pixels.
        Panel2.Width = PictureBox1.Left + PictureBox1.Width + 5
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
    End Sub

    ''' <summary>
    ''' Stores the numbers of the two unchecked boxes as Action and Action2, lower number first, for
    ''' Modul_Load to restore. For example, CheckBox2 and CheckBox4 unchecked give X = 2 and X1 = 4.
    ''' These local X and X1 shadow the printing fields of the same names.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim X, X1 As Byte
        If (CheckBox1.Checked = False) = True Then
            X = 1
            If CBool(CheckBox2.Checked = False) = True Then
                X1 = 2
            ElseIf CBool(CheckBox3.Checked = False) = True Then
                X1 = 3
            Else
                X1 = 4
            End If
        ElseIf CBool(CheckBox2.Checked = False) = True Then
            X = 2
            If CBool(CheckBox3.Checked = False) = True Then
                X1 = 3
            Else
                X1 = 4
            End If
        ElseIf CBool(CheckBox3.Checked = False) = True Then
            X = 3
            X1 = 4
        End If
        SaveSetting("Setting\Veliciny_UIR", "Action", CStr(X))
        SaveSetting("Setting\Veliciny_UIR", "Action2", CStr(X1))
    End Sub

    ''' <summary>
    ''' Takes the icon and the default accept and cancel buttons from MDIEasyElectro, captions the
    ''' controls, and then restores the saved pair. Each Checked assignment that changes a box runs
    ''' its handler, so the boxes set checked are pushed to the front of boxes in turn. Unchecking
    ''' the Action2 box then moves it to the back, which leaves the Action box and the Action2 box
    ''' as the unchecked pair.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(30)
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls
        NahrajList()

        ' ReadSetting returns the values FormClosing saved; a value that matches none of the tests
        ' falls to the Else branches below.
        Dim X As String = ReadSetting("Setting\Veliciny_UIR", "Action")
        Dim X1 As String = ReadSetting("Setting\Veliciny_UIR", "Action2")
        If X = "1" Then
            CheckBox2.Checked = True
            CheckBox3.Checked = True
            CheckBox4.Checked = True
        ElseIf X = "2" Then
            CheckBox1.Checked = True
            CheckBox3.Checked = True
            CheckBox4.Checked = True
        ElseIf X = "3" Then
            CheckBox1.Checked = True
            CheckBox2.Checked = True
            CheckBox4.Checked = True
        Else
            CheckBox1.Checked = True
            CheckBox2.Checked = True
            CheckBox3.Checked = True
        End If

        If X1 = "1" Then
            CheckBox1.Checked = False
        ElseIf X1 = "2" Then
            CheckBox2.Checked = False
        ElseIf X1 = "3" Then
            CheckBox3.Checked = False
        Else
            CheckBox4.Checked = False
        End If
        ' Nastav is called explicitly so that the labels match the restored pair even when no
        ' assignment above changed a box and no handler ran.
        Nastav()
    End Sub

    ''' <summary>
    ''' Applies the shared margins tLeft, tTop, tRight and tbottom before any page is drawn and
    ''' computes the printable width and height. In landscape the paper's height and width swap
    ''' roles. For example, a paper width of 827 hundredths of an inch with left and right margins
    ''' of 50 gives a pageWidth of 727.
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

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim marginBounds As Rectangle = e.MarginBounds
        Dim SpaceSize As SizeF
        au += 1

        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        ' The title's top is offset by half the icon height minus half the font height, so the
        ' text sits vertically centred on the icon.
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, marginBounds.Left + ModulIcon.Width + 5, marginBounds.Top + ((ModulIcon.Height / 2) - (tableFont.Height / 2)))
        Dim area As Rectangle = New Rectangle(marginBounds.Left, marginBounds.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, area)

        Dim blackPen As Pen = New Pen(Color.Black, 3)
        e.Graphics.DrawLine(blackPen, marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5, marginBounds.Width + marginBounds.Left, marginBounds.Top + ModulIcon.Height + 5)
        blackPen.Dispose()
        Y = marginBounds.Top + ModulIcon.Height + 30

        If TabControl1.SelectedTab.Name = "TabPage1" Then
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            area = New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
            e.Graphics.DrawImage(PictureBox1.Image, area)

            Y += PictureBox1.Height + 15

            ' When voltage is the first input, its unit is the fixed label; otherwise InputBox1
            ' shows a combo, whose text gives the unit.
            If CheckBox1.Checked = False Then
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Else
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            End If
            Y += itemFont.Height
            ' Nastav shows InputBox2's combo in every layout, so its unit is always taken from the
            ' combo text.
            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)

            Y += itemFont.Height + 20
            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y) : Y += itemFont.Height + 10
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox5.Popis.Text & ":   " & InputBox5.Vysledek.Text & " " & InputBox5.Jednotka.Text, itemFont, Brushes.Black, X2, Y)


        End If
        Dim FooterLine As Pen = New Pen(Color.Black, 1)
        ' The footer rule sits 28 pixels above the bottom margin, and the footer text is drawn 22
        ' pixels above it.
        e.Graphics.DrawLine(FooterLine, marginBounds.Left, marginBounds.Top + marginBounds.Height - 28, marginBounds.Width + marginBounds.Left, marginBounds.Top + marginBounds.Height - 28)
        FooterLine.Dispose()
        SpaceSize = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, marginBounds.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, marginBounds.Left, marginBounds.Top + marginBounds.Height - 22)
        SpaceSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, marginBounds.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, marginBounds.Width + marginBounds.Left - SpaceSize.Width, marginBounds.Top + marginBounds.Height - 22)
        itm += 1

        ' Everything fits on one page, so printing stops after the first.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Keeps exactly two boxes checked. A box the user just checked moves to the front and stays
    ''' checked, while the box that was second drops to third and is unchecked. A box just unchecked
    ''' moves to the back, and the box that was third rises to second and becomes checked. For
    ''' example, from [1,2,3,4] with 1 and 2 checked, checking 3 gives [3,1,2,4], so 3 and 1 end up
    ''' checked. Nastav then relabels the fields for the new pair.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Returns at once for the events raised by Checkit's own assignments.
        If CheckLogicBusy Then Return
        Dim x As CheckBox = DirectCast(sender, CheckBox)
        Me.boxes.Remove(x)
        If x.Checked Then
            Me.boxes.Insert(0, x)
        Else
            Me.boxes.Add(x)
        End If
        Checkit()
        Nastav()
    End Sub

    ''' <summary>
    ''' Uses the same reordering as CheckBox1's handler, applied to CheckBox2.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckLogicBusy Then Return
        Dim x As CheckBox = DirectCast(sender, CheckBox)
        Me.boxes.Remove(x)
        If x.Checked Then
            Me.boxes.Insert(0, x)
        Else
            Me.boxes.Add(x)
        End If
        Checkit()
        Nastav()
    End Sub

    ''' <summary>
    ''' Uses the same reordering as CheckBox1's handler, applied to CheckBox3.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckLogicBusy Then Return
        Dim x As CheckBox = DirectCast(sender, CheckBox)
        Me.boxes.Remove(x)
        If x.Checked Then
            Me.boxes.Insert(0, x)
        Else
            Me.boxes.Add(x)
        End If
        Checkit()
        Nastav()
    End Sub

    ''' <summary>
    ''' Uses the same reordering as CheckBox1's handler, applied to CheckBox4.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckLogicBusy Then Return
        Dim x As CheckBox = DirectCast(sender, CheckBox)
        Me.boxes.Remove(x)
        If x.Checked Then
            Me.boxes.Insert(0, x)
        Else
            Me.boxes.Add(x)
        End If
        Checkit()
        Nastav()
    End Sub
End Class
