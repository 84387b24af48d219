' Converts between the peak, RMS and mean values of an AC voltage (first tab) and an AC current
' (second tab), computes AC power from phase voltage, current, power factor and phase count (third
' tab), and prints the selected tab. On each of the first two tabs, ordered lists keep exactly one
' of three check boxes unchecked. That box names the quantity typed into the single input field,
' and Nastav and Vypocet branch on it in the same order, so each label stays paired with its
' value. Validating handlers leave messages in each field's ErrorProvider, and Vypocet reads them
' before computing. Modul_Load runs NahrajList before Nastav and Kresli, which copy the translated
' check box captions, and it restores the tab and the unchecked boxes from settings saved by
' TabControl1_Selected and Me_FormClosing.
Imports EasyElectro.Module1


Public Class Veliciny_StrUIR
    ''' <summary>
    ''' Check boxes of the first tab in priority order: Checkit checks the first two entries and
    ''' unchecks the last, so the list order alone decides which box is unchecked.
    ''' </summary>
    Dim boxes As New ArrayList
    ''' <summary>
    ''' The same ordered list for the second tab's check boxes, applied by Checkit2.
    ''' </summary>
    Dim boxes2 As New ArrayList
    ''' <summary>
    ''' Raised while Checkit changes Checked values, so that the first tab's CheckedChanged handlers
    ''' ignore the events those changes raise instead of reordering the list again.
    ''' </summary>
    Dim CheckLogicBusy As Boolean = False
    ''' <summary>
    ''' The same guard for the second tab, raised by Checkit2.
    ''' </summary>
    Dim CheckLogicBusy2 As Boolean = False
    'Tisk
    Dim pageWidth As Integer
    Dim pageHeight As Integer
    ''' <summary>
    ''' Copied from the page settings when the user confirms the print dialog in TiskMenu.
    ''' </summary>
    Dim tLandscape As Boolean = True
    Dim MaxColums As Integer
    ''' <summary>
    ''' BeginPrint sets X1 to the left margin and X2 to 30 units right of it; PrintPage draws
    ''' headings at X1 and indented lines at X2, and uses Y as its running vertical position.
    ''' </summary>
    Dim X, X0, X01, X02, X1, X11, X2, W0, W1, W2, Y As Integer
    ''' <summary>
    ''' Font for the tab title at the top of the printed page; its size comes from
    ''' VeliskostFontNadpis.
    ''' </summary>
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Font("Arial", 10)
    Dim imgFont As New Font("Arial", 8, FontStyle.Bold)
    Dim Korekce As Byte = 10
    ''' <summary>
    ''' Reset to 0 in BeginPrint and increased once for each page PrintPage draws.
    ''' </summary>
    Dim itm As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        'Pole pro indexovani zaskrtavacich policek
        boxes.Add(CheckBox1)
        boxes.Add(CheckBox2)
        boxes.Add(CheckBox3)
        ' Starts with boxes one and two checked and box three unchecked; Checkit raises the busy
        ' flag first, so the handlers do not react to this.
        Checkit()

        'Pole pro indexovani zaskrtavacich policek
        boxes2.Add(CheckBox101)
        boxes2.Add(CheckBox102)
        boxes2.Add(CheckBox103)
        Checkit2()
    End Sub

    ''' <summary>
    ''' Applies the list order to the boxes: indices 0 and 1 become checked and index 2 unchecked.
    ''' Example: from order 1,2,3 a user check of CheckBox3 makes the order 3,1,2, so this checks 3
    ''' and 1 and unchecks 2. The flag covers the whole loop because each Checked change raises
    ''' CheckedChanged.
    ''' </summary>
    Private Sub Checkit()
        CheckLogicBusy = True
        For d As Integer = 0 To 2
            DirectCast(boxes(d), CheckBox).Checked = (d < 2)
        Next
        CheckLogicBusy = False
    End Sub

    ''' <summary>
    ''' Same rule as Checkit, using boxes2 and CheckLogicBusy2 for the second tab.
    ''' </summary>
    Private Sub Checkit2()
        CheckLogicBusy2 = True
        For d As Integer = 0 To 2
            DirectCast(boxes2(d), CheckBox).Checked = (d < 2)
        Next
        CheckLogicBusy2 = False
    End Sub

    ''' <summary>
    ''' Gives the unchecked box's caption to the input field's label and the other two captions, in
    ''' box order, to the two result labels. The branch order (box 1, then box 2, else box 3)
    ''' matches Vypocet, so results land under matching labels. It relies on exactly one box per tab
    ''' being unchecked, which Checkit keeps.
    ''' </summary>
    Private Sub Nastav()
        Dim jazyk As String = Language & "/Veliciny_StrUIR/"
        ' Smazat clears only the selected tab, yet the labels of both tabs are rewritten below.
        Smazat()
        'Strana1
        If CheckBox1.Checked = False Then
            InputBox1.Popis.Text = CheckBox1.Text 'Ms
            InputBox2.Popis.Text = CheckBox2.Text 'Misto U
            InputBox3.Popis.Text = CheckBox3.Text 'Misto Ss
        Else
            ' Box 1 is checked here, so the unchecked box is box 2 or, failing that, box 3.
            If CheckBox2.Checked = False Then
                InputBox1.Popis.Text = CheckBox2.Text
                InputBox2.Popis.Text = CheckBox1.Text
                InputBox3.Popis.Text = CheckBox3.Text
            Else
                InputBox1.Popis.Text = CheckBox3.Text
                InputBox2.Popis.Text = CheckBox1.Text
                InputBox3.Popis.Text = CheckBox2.Text
            End If
        End If

        'Strana2
        If CheckBox101.Checked = False Then
            InputBox101.Popis.Text = CheckBox101.Text
            InputBox102.Popis.Text = CheckBox102.Text
            InputBox103.Popis.Text = CheckBox103.Text
        Else
            ' Same choice as for the first tab, using the second tab's boxes and fields.
            If CheckBox102.Checked = False Then
                InputBox101.Popis.Text = CheckBox102.Text
                InputBox102.Popis.Text = CheckBox101.Text
                InputBox103.Popis.Text = CheckBox103.Text
            Else
                InputBox101.Popis.Text = CheckBox103.Text
                InputBox102.Popis.Text = CheckBox101.Text
                InputBox103.Popis.Text = CheckBox102.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True for an empty field, so a blank input carries no error mark. Otherwise the text
    ''' must convert with CDbl and lie between 1 and 99999 inclusive. Example: '230' passes, '0.5'
    ''' and '100000' fail on range, and 'abc' fails when CDbl throws, which the Catch turns into the
    ''' same message. StrError is set only on failure. CDbl follows the current culture, so that
    ''' decides the accepted decimal separator.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Jazyk As String = Language & "/Global/"
        If RN.Length = 0 Then
            KontrolaInputBox1 = True
        Else
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 99999 Then
                    StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                    KontrolaInputBox1 = False
                    Exit Function
                End If
            Catch
                StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                KontrolaInputBox1 = False
                Exit Function
            End Try
            KontrolaInputBox1 = True
        End If
    End Function

    ''' <summary>
    ''' Stores the message in the field's ErrorProvider, or clears it on success; Vypocet refuses to
    ''' compute while error text remains. On failure focus is sent back to the text box, but
    ''' e.Cancel is left unchanged.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String
        'Kontrola policka InputBox1
        If KontrolaInputBox1(InputBox1.TextBox.Text, StrError) = False Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same check as KontrolaInputBox1, for the second tab's input; only the unit in the message is
    ''' A instead of V.
    ''' </summary>
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Jazyk As String = Language & "/Global/"
        If RN.Length = 0 Then
            KontrolaInputBox101 = True
        Else
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 99999 Then
                    StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max)") & ": 1 A; 99999 A"
                    KontrolaInputBox101 = False
                    Exit Function
                End If
            Catch
                StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max)") & ": 1 A; 99999 A"
                KontrolaInputBox101 = False
                Exit Function
            End Try
            KontrolaInputBox101 = True
        End If
    End Function

    ''' <summary>
    ''' Same flow as InputBox1_Validating, for the second tab's input field.
    ''' </summary>
    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim StrError As String
        'Kontrola policka InputBox101
        If KontrolaInputBox101(InputBox101.TextBox.Text, StrError) = False Then
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, StrError)
            InputBox101.TextBox.Focus()
        Else
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Phase-voltage check for the power tab, with the same 1 to 99999 range and V message as
    ''' KontrolaInputBox1.
    ''' </summary>
    Private Function KontrolaInputBox201(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Jazyk As String = Language & "/Global/"
        If RN.Length = 0 Then
            KontrolaInputBox201 = True
        Else
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 99999 Then
                    StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                    KontrolaInputBox201 = False
                    Exit Function
                End If
            Catch
                StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                KontrolaInputBox201 = False
                Exit Function
            End Try
            KontrolaInputBox201 = True
        End If
    End Function

    ''' <summary>
    ''' Same flow as InputBox1_Validating, for the phase-voltage field.
    ''' </summary>
    Private Sub InputBox201_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox201.Validating
        Dim StrError As String
        'Kontrola policka InputBox201
        If KontrolaInputBox201(InputBox201.TextBox.Text, StrError) = False Then
            InputBox201.ErrorProvider.SetError(InputBox201.TextBox, StrError)
            InputBox201.TextBox.Focus()
        Else
            InputBox201.ErrorProvider.SetError(InputBox201.TextBox, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Current check for the power tab: the accepted range is 0.1 to 99 inclusive, so '0.05' fails
    ''' and '99' passes.
    ''' </summary>
    Private Function KontrolaInputBox203(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Jazyk As String = Language & "/Global/"
        If RN.Length = 0 Then
            KontrolaInputBox203 = True
        Else
            Try
                If CDbl(RN) < 0.1 Or CDbl(RN) > 99 Then
                    StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max") & ": 0,1 A; 99 A"
                    KontrolaInputBox203 = False
                    Exit Function
                End If
            Catch
                StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max") & ": 0,1 A; 99 A"
                KontrolaInputBox203 = False
                Exit Function
            End Try
            KontrolaInputBox203 = True
        End If
    End Function

    ''' <summary>
    ''' Same flow as InputBox1_Validating, for the current field.
    ''' </summary>
    Private Sub InputBox203_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox203.Validating
        Dim StrError As String
        'Kontrola policka InputBox203
        If KontrolaInputBox203(InputBox203.TextBox.Text, StrError) = False Then
            InputBox203.ErrorProvider.SetError(InputBox203.TextBox, StrError)
            InputBox203.TextBox.Focus()
        Else
            InputBox203.ErrorProvider.SetError(InputBox203.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Power-factor check: the value must lie between 0.1 and 1 inclusive, so '0.8' passes and
    ''' '1.2' fails; the message has no unit because the field shows none.
    ''' </summary>
    Private Function KontrolaInputBox204(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Jazyk As String = Language & "/Global/"
        If RN.Length = 0 Then
            KontrolaInputBox204 = True
        Else
            Try
                If CDbl(RN) < 0.1 Or CDbl(RN) > 1 Then
                    StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max") & ": 0,1; 1"
                    KontrolaInputBox204 = False
                    Exit Function
                End If
            Catch
                StrError = Translate(Jazyk & "Info01", "Povolená hodnota (Min;Max") & ": 0,1; 1"
                KontrolaInputBox204 = False
                Exit Function
            End Try
            KontrolaInputBox204 = True
        End If
    End Function

    ''' <summary>
    ''' Same flow as InputBox1_Validating, for the power-factor field.
    ''' </summary>
    Private Sub InputBox204_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox204.Validating
        Dim StrError As String
        'Kontrola policka InputBox204
        If KontrolaInputBox204(InputBox204.TextBox.Text, StrError) = False Then
            InputBox204.ErrorProvider.SetError(InputBox204.TextBox, StrError)
            InputBox204.TextBox.Focus()
        Else
            InputBox204.ErrorProvider.SetError(InputBox204.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Empties the typed input and the results of the selected tab only, chosen by the tab's Name;
    ''' any tab other than TabPage1 and TabPage2 is treated as the power tab. An emptied field
    ''' passes its check, since an empty text counts as valid.
    ''' </summary>
    Public Sub Smazat()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            InputBox1.Focus()
            InputBox1.TextBox.Text = String.Empty
            InputBox2.Vysledek.Text = String.Empty
            InputBox3.Vysledek.Text = String.Empty
            ' Focus moves to the panel and back, leaving the emptied input field focused for new
            ' entry.
            Panel2.Focus()
            InputBox1.Focus()

        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            InputBox101.Focus()
            InputBox101.TextBox.Text = String.Empty
            InputBox102.Vysledek.Text = String.Empty
            InputBox103.Vysledek.Text = String.Empty
            Panel102.Focus()
            InputBox101.Focus()

        Else
            ' On the power tab the phase-count choice is kept: only InputBox202's TextBox is
            ' emptied, while Vypocet reads the count from PopisVyber.
            InputBox201.Focus()
            InputBox201.TextBox.Text = String.Empty
            InputBox202.TextBox.Text = String.Empty
            InputBox203.TextBox.Text = String.Empty
            InputBox204.TextBox.Text = String.Empty
            InputBox205.Vysledek.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Computes the selected tab's results from values already typed. Each branch first refuses to
    ''' run while a checked field still holds error text, showing one translated message. It then
    ''' returns silently if a needed input is empty. Anything that still throws, such as a failing
    ''' CDbl, ends in StandardChyba.
    ''' </summary>
    Public Sub Vypocet()
        Dim Jazyk As String = Language & "/Global/"
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Dim StridaveNapeti() As Double
            Try
                'obdelnik pole
                ReDim StridaveNapeti(1)

                If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Then
                    MessageBox.Show(Translate(Jazyk & "Info02", "Oprav všechny chyby") & ".", Translate(Jazyk & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' An empty input leaves the results as they were, with no message.
                If InputBox1.TextBox.Text = String.Empty Then Exit Sub

                'Uz je osetreno zadavani do teto inputboxu.
                If CheckBox1.Checked = False Then
                    'Ms to U
                    StridaveNapeti(0) = CDbl(InputBox1.TextBox.Text) / Math.Sqrt(2)

                    'Ms to Ss
                    StridaveNapeti(1) = CDbl(InputBox1.TextBox.Text) * (2 / PI)

                    ' For a peak input, RMS is peak divided by the square root of 2 and mean is
                    ' peak times 2/PI; 100 V gives about 70.71 V and 63.66 V, shown in the
                    ' Desetiny format.
                    InputBox2.Vysledek.Text = Format(StridaveNapeti(0), Desetiny)
                    InputBox3.Vysledek.Text = Format(StridaveNapeti(1), Desetiny)

                ElseIf CheckBox2.Checked = False Then
                    'U to Ms
                    StridaveNapeti(0) = CDbl(InputBox1.TextBox.Text) * Math.Sqrt(2)

                    'U to Ss
                    StridaveNapeti(1) = CDbl(InputBox1.TextBox.Text) * (2 / PI / 0.707)

                    ' For an RMS input, peak is RMS times the square root of 2 and mean is RMS
                    ' times 2/PI/0.707; 230 V gives about 325.27 V and 207.10 V.
                    InputBox2.Vysledek.Text = Format(StridaveNapeti(0), Desetiny)
                    InputBox3.Vysledek.Text = Format(StridaveNapeti(1), Desetiny)

                Else
                    'Ss to Ms
                    StridaveNapeti(0) = CDbl(InputBox1.TextBox.Text) * PI / 2

                    'Ss to U
                    StridaveNapeti(1) = CDbl(InputBox1.TextBox.Text) * 0.707 / (2 / PI)

                    ' For a mean input, peak is mean times PI/2 and RMS is mean times
                    ' 0.707/(2/PI); 100 V gives about 157.08 V and 111.06 V.
                    InputBox2.Vysledek.Text = Format(StridaveNapeti(0), Desetiny)
                    InputBox3.Vysledek.Text = Format(StridaveNapeti(1), Desetiny)

                End If

            Catch ex As Exception
                StandardChyba()
            End Try


        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            ' Same checks and formulas as the voltage tab, applied to a current in A with the
            ' second tab's boxes and fields.
            Dim StridaveProudy() As Double
            Try
                'obdelnik pole
                ReDim StridaveProudy(1)

                If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Then
                    MessageBox.Show(Translate(Jazyk & "Info02", "Oprav všechny chyby") & ".", Translate(Jazyk & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                If InputBox101.TextBox.Text = String.Empty Then Exit Sub

                'Uz je osetreno zadavani do teto inputboxu.
                If CheckBox101.Checked = False Then
                    'Im to Iu
                    StridaveProudy(0) = CDbl(InputBox101.TextBox.Text) / Math.Sqrt(2)

                    'Im to Is
                    StridaveProudy(1) = CDbl(InputBox101.TextBox.Text) * (2 / PI)

                    ' A peak current of 10 A gives about 7.07 A RMS and 6.37 A mean.
                    InputBox102.Vysledek.Text = Format(StridaveProudy(0), Desetiny)
                    InputBox103.Vysledek.Text = Format(StridaveProudy(1), Desetiny)

                ElseIf CheckBox102.Checked = False Then
                    'Iu to Im
                    StridaveProudy(0) = CDbl(InputBox101.TextBox.Text) * Math.Sqrt(2)

                    'Iu to Is
                    StridaveProudy(1) = CDbl(InputBox101.TextBox.Text) * (2 / PI / 0.707)

                    InputBox102.Vysledek.Text = Format(StridaveProudy(0), Desetiny)
                    InputBox103.Vysledek.Text = Format(StridaveProudy(1), Desetiny)

                Else
                    'Is to Im
                    StridaveProudy(0) = CDbl(InputBox101.TextBox.Text) * PI / 2

                    'Is to IU
                    StridaveProudy(1) = CDbl(InputBox101.TextBox.Text) * 0.707 / (2 / PI)

                    InputBox102.Vysledek.Text = Format(StridaveProudy(0), Desetiny)
                    InputBox103.Vysledek.Text = Format(StridaveProudy(1), Desetiny)

                End If

            Catch ex As Exception
                StandardChyba()
            End Try


        Else
            Try
                ' The power tab needs voltage, current and power factor, and an error mark on any
                ' of them stops the calculation. The phase count is not checked because it is
                ' picked from the fixed items 1, 2 and 3.
                If InputBox201.ErrorProvider.GetError(InputBox201.TextBox) <> "" Or InputBox203.ErrorProvider.GetError(InputBox203.TextBox) <> "" Or InputBox204.ErrorProvider.GetError(InputBox204.TextBox) <> "" Then
                    MessageBox.Show(Translate(Jazyk & "Info02", "Oprav všechny chyby") & ".", Translate(Jazyk & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' If any one of the three typed fields is empty, the method returns without a
                ' message.
                If InputBox201.TextBox.Text = String.Empty Or InputBox203.TextBox.Text = String.Empty Or InputBox204.TextBox.Text = String.Empty Then Exit Sub

                ' The value is power factor × phase voltage × current × number of phases.
                ' Example: 0.8, 230 V, 10 A and 3 phases give 0.8 × 230 × 10 × 3 = 5520.
                Dim pom As Double

                'Vyraz
                pom = CDbl(InputBox204.TextBox.Text) * CDbl(InputBox201.TextBox.Text) * CDbl(InputBox203.TextBox.Text) * CDbl(InputBox202.PopisVyber.Text)

                Dim Place As Byte = 3  'Minimální pozice
                ' PrevJednotek is given the raw product in DefaultValue together with Jednot,
                ' Place and Zaokr. After it returns, DefaultValue is shown as the result and
                ' Jednot is read as a number that picks the unit label.
                Dim Zaokr As Byte = 7
                Dim Jednot As String = String.Empty
                Dim DefaultValue As Double = pom
                PrevJednotek(DefaultValue, Jednot, Place, Zaokr)

                InputBox205.Vysledek.Text = Format(DefaultValue, Desetiny)

                ' Jednot values 3, 4, 5 and 6 show mW, W, KW and MW; any other number shows GW.
                ' Text that CDbl cannot convert throws and ends in StandardChyba.
                If CDbl(Jednot) = 3 Then
                    InputBox205.Jednotka.Text = "mW"
                ElseIf CDbl(Jednot) = 4 Then
                    InputBox205.Jednotka.Text = "W"
                ElseIf CDbl(Jednot) = 5 Then
                    InputBox205.Jednotka.Text = "KW"
                ElseIf CDbl(Jednot) = 6 Then
                    InputBox205.Jednotka.Text = "MW"
                Else
                    InputBox205.Jednotka.Text = "GW"
                End If

            Catch ex As Exception
                StandardChyba()
            End Try
        End If

    End Sub

#Region "Nastaveni Tisku"
    Public Sub TiskNahled()
        ' Shows a maximised, anti-aliased preview of PrintDocument1, which runs BeginPrint and
        ' PrintPage to render it; Finally disposes the dialog whether or not showing it failed.
        Dim pppvDialog As New PrintPreviewDialog
        Try
            pppvDialog.UseAntiAlias = True
            pppvDialog.Document = PrintDocument1
            pppvDialog.WindowState = FormWindowState.Maximized
            pppvDialog.ShowDialog()
        Catch
            StandardChyba()
        Finally
            pppvDialog.Dispose()
        End Try
    End Sub

    Public Sub Tisk()
        ' Prints directly with PrintDocument1's current settings and no dialog; any error goes to
        ' StandardChyba.
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    Public Sub TiskMenu()
        ' Lets the user pick a printer and settings first; it prints only on OK, and copies the
        ' landscape choice to tLandscape before printing.
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1


            Dim result As DialogResult = PrintDialog1.ShowDialog()

            If result = DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If

        Catch
            StandardChyba()
        End Try
    End Sub

    Private Sub NahrajList()
        ' Loads translated captions, each with the Czech default that Translate is given, from
        ' three key sections: Veliciny_StrUIR, Global and Veliciny_UIR. It then sizes and places
        ' the group boxes from the controls inside them.
        Dim jazyk As String = Language & "/Veliciny_StrUIR/"
        Dim jazyk1 As String = Language & "/Global/"
        Dim jazyk2 As String = Language & "/Veliciny_UIR/"


        'Strana1
        TabPage1.Text = Translate(jazyk & "TabPage01", "Střídavé napětí")
        ' These captions are what Nastav copies to the field labels and what Kresli draws into the
        ' picture.
        CheckBox1.Text = Translate(jazyk & "Check01", "Maximální hodnota")
        CheckBox2.Text = Translate(jazyk & "Check02", "Efektivní hodnota")
        CheckBox3.Text = Translate(jazyk & "Check03", "Střední hodnota")
        GroupBox1.Text = Translate(jazyk1 & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate(jazyk1 & "Group03", "Zadání")
        GroupBox3.Text = Translate(jazyk1 & "Group04", "Výsledek")
        InputBox3.Vysledek.Text = String.Empty

        'Strana2
        TabPage2.Text = Translate(jazyk & "TabPage02", "Střídavý proud")
        ' The second tab uses the same keys, so its captions equal the first tab's, which is why
        ' PictureBox101 can show the picture drawn from the first tab's captions.
        CheckBox101.Text = Translate(jazyk & "Check01", "Maximální hodnota")
        CheckBox102.Text = Translate(jazyk & "Check02", "Efektivní hodnota")
        CheckBox103.Text = Translate(jazyk & "Check03", "Střední hodnota")
        GroupBox101.Text = Translate(jazyk1 & "Group02", "Neznámá hodnota")
        GroupBox102.Text = Translate(jazyk1 & "Group03", "Zadání")
        GroupBox103.Text = Translate(jazyk1 & "Group04", "Výsledek")
        InputBox103.Vysledek.Text = String.Empty

        'Strana3
        TabPage3.Text = Translate(jazyk & "TabPage03", "Střídavý příkon/výkon")
        GroupBox202.Text = Translate(jazyk1 & "Group03", "Zadání")
        GroupBox203.Text = Translate(jazyk1 & "Group04", "Výsledek")
        InputBox201.Popis.Text = Translate(jazyk & "Item01", "Napětí fáze")
        InputBox202.Popis.Text = Translate(jazyk & "Item02", "Počet fází")
        InputBox203.Popis.Text = Translate(jazyk2 & "Check02", "Proud")
        InputBox204.Popis.Text = Translate(jazyk & "Item03", "Účiník")
        InputBox205.Popis.Text = Translate(jazyk2 & "Check04", "Výkon/příkon")
        InputBox205.Vysledek.Text = String.Empty

        'Script
        GroupBox1.Height = CheckBox3.Top + CheckBox3.Height + 10
        GroupBox2.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox1.Top + InputBox1.Height + 10
        GroupBox2.Width = InputBox1.Left + InputBox1.Width + 10
        ' The picture sits 10 units to the right of GroupBox2 and 5 units below its top.
        PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, GroupBox2.Top + 5)
        ' When the picture is taller than GroupBox2, GroupBox3 keeps GroupBox2's width and loses
        ' its Right anchor, so it stays left of the picture; otherwise it takes GroupBox1's width
        ' and stretches with the form.
        If PictureBox1.Height > GroupBox2.Height Then
            GroupBox3.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            GroupBox3.Width = GroupBox2.Width
        Else
            GroupBox3.Width = GroupBox1.Width
            GroupBox3.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        End If
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox3.Top + InputBox3.Height + 10
        ' The panel is sized to enclose the picture on the right and GroupBox3 at the bottom, with
        ' a 5-unit border.
        Panel2.Width = PictureBox1.Left + PictureBox1.Width + 5
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

        'Strana2
        GroupBox101.Height = CheckBox103.Top + CheckBox103.Height + 10
        GroupBox102.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        GroupBox102.Top = GroupBox101.Top + GroupBox101.Height + 5
        GroupBox102.Height = InputBox101.Top + InputBox101.Height + 10
        GroupBox102.Width = InputBox101.Left + InputBox101.Width + 10
        PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, GroupBox102.Top + 5)
        If PictureBox101.Height > GroupBox102.Height Then
            GroupBox103.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            GroupBox103.Width = GroupBox102.Width
        Else
            GroupBox103.Width = GroupBox101.Width
            GroupBox103.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        End If
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
        GroupBox103.Height = InputBox103.Top + InputBox103.Height + 10
        GroupBox202.Height = InputBox204.Top + InputBox204.Height + 10
        GroupBox203.Top = GroupBox202.Top + GroupBox202.Height + 5
        GroupBox203.Height = InputBox205.Top + InputBox205.Height + 10
        Panel102.Width = PictureBox101.Left + PictureBox101.Width + 5
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5

        'Strana3
        GroupBox202.Height = InputBox204.Top + InputBox204.Height + 10
        GroupBox203.Top = GroupBox202.Top + GroupBox202.Height + 5
        GroupBox203.Height = InputBox205.Top + InputBox205.Height + 10
        Panel202.Width = InputBox201.Left + InputBox201.Width + 30
        Panel202.Height = GroupBox203.Top + GroupBox203.Height + 5

    End Sub

    ''' <summary>
    ''' Before the form closes, saves which box is unchecked on each tab as 1, 2 or 3 under Action
    ''' and Action2, for Modul_Load to read back. The branch order matches Nastav, so the saved
    ''' number agrees with what the labels showed.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim svit1 As Byte

        If CheckBox1.Checked = False Then
            svit1 = 1
        ElseIf CheckBox2.Checked = False Then
            svit1 = 2
        Else
            svit1 = 3
        End If

        Dim svit2 As Byte

        If CheckBox101.Checked = False Then
            svit2 = 1
        ElseIf CheckBox102.Checked = False Then
            svit2 = 2
        Else
            svit2 = 3
        End If

        SaveSetting("Setting\Veliciny_StrUIR", "Action", CStr(svit1))
        SaveSetting("Setting\Veliciny_StrUIR", "Action2", CStr(svit2))

    End Sub

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TextSvit1 As String
        Dim TextSvit2 As String
        'Ikona v maleho panelu
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(35)

        ' The main window's buttons become this form's Accept and Cancel buttons, so Enter and Esc
        ' act through them.
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        'Nahrani textu do gui
        NahrajList()

        'Nastaveni policek
        InputBox1.Popis.Visible = True
        InputBox1.TextBox.Visible = True
        InputBox1.Jednotka.Visible = True
        InputBox1.Jednotka.Text = "V"

        InputBox2.Popis.Visible = True
        InputBox2.Vysledek.Visible = True
        InputBox2.Vysledek.Text = String.Empty
        InputBox2.Jednotka.Visible = True
        InputBox2.Jednotka.Text = "V"


        InputBox3.Popis.Visible = True
        InputBox3.Vysledek.Visible = True
        InputBox3.Vysledek.Text = String.Empty
        InputBox3.Jednotka.Visible = True
        InputBox3.Jednotka.Text = "V"

        '''''Strana2

        InputBox101.Popis.Visible = True
        InputBox101.TextBox.Visible = True
        InputBox101.Jednotka.Visible = True
        InputBox101.Jednotka.Text = "A"

        InputBox102.Popis.Visible = True
        InputBox102.Vysledek.Visible = True
        InputBox102.Vysledek.Text = String.Empty
        InputBox102.Jednotka.Visible = True
        InputBox102.Jednotka.Text = "A"

        InputBox103.Popis.Visible = True
        InputBox103.Vysledek.Visible = True
        InputBox103.Vysledek.Text = String.Empty
        InputBox103.Jednotka.Visible = True
        InputBox103.Jednotka.Text = "A"

        '''''Strana3

        InputBox201.Popis.Visible = True
        InputBox201.TextBox.Visible = True
        InputBox201.Jednotka.Visible = True
        InputBox201.Jednotka.Text = "V"

        InputBox202.Popis.Visible = True
        ' The phase count is picked from 1, 2 and 3, starting at 1; Vypocet multiplies by this
        ' text.
        With InputBox202.PopisVyber
            .Visible = True
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("3")
            .SelectedIndex = 0
        End With
        InputBox202.Jednotka.Visible = False

        InputBox203.Popis.Visible = True
        InputBox203.TextBox.Visible = True
        InputBox203.Jednotka.Visible = True
        InputBox203.Jednotka.Text = "A"

        InputBox204.Popis.Visible = True
        InputBox204.TextBox.Visible = True
        InputBox204.Jednotka.Visible = False

        InputBox205.Popis.Visible = True
        InputBox205.Vysledek.Visible = True
        InputBox205.Vysledek.Text = String.Empty
        InputBox205.Jednotka.Visible = True
        InputBox205.Jednotka.Text = "W"

        'Vybere posledni ulozenou TabPage
        If ReadSetting("Setting\Veliciny_StrUIR", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        ElseIf ReadSetting("Setting\Veliciny_StrUIR", "TabPage") = "1" Then
            TabControl1.SelectTab(1)
        Else : TabControl1.SelectTab(2)
        End If

        'Nastaveni polozek v CheckBoxech
        TextSvit1 = ReadSetting("Setting\Veliciny_StrUIR", "Action")
        TextSvit2 = ReadSetting("Setting\Veliciny_StrUIR", "Action2")
        ' Unchecking a box runs its CheckedChanged handler, which moves it to the end of the list
        ' and reapplies Checkit, so the other two end checked. Example: '2' unchecks CheckBox2,
        ' giving order 1,3,2. For any value other than 1 or 2, CheckBox3 is already unchecked from
        ' the constructor, so no event fires and the default stays.
        If TextSvit1 = "1" Then : CheckBox1.Checked = False
        ElseIf TextSvit1 = "2" Then : CheckBox2.Checked = False
        Else : CheckBox3.Checked = False : End If

        If TextSvit2 = "1" Then : CheckBox101.Checked = False
        ElseIf TextSvit2 = "2" Then : CheckBox102.Checked = False
        Else : CheckBox103.Checked = False : End If

        ' Runs again so the labels are set even when no handler fired above.
        Nastav()

        ' Kresli draws the translated captions into PictureBox1's image; PictureBox101 is then
        ' given that same Image object, so both tabs show one bitmap.
        Kresli()
        PictureBox101.Image = PictureBox1.Image  'Obrazek pro tabpage2

    End Sub


    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Nastaveni okraje tisku
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Prepares each print run. The document is named after the product and the form title,
        ' margins come from tLeft, tTop, tRight and tbottom, and the printable size is the paper
        ' size less the margins.
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text
        Dim ps As Printing.PageSettings = PrintDocument1.DefaultPageSettings
        ps.Margins.Left = tLeft
        ps.Margins.Top = tTop
        ps.Margins.Right = tRight

        ps.Margins.Bottom = tbottom
        ' Example: a paper width of 827 with left and right margins of 50 leaves a printable width
        ' of 727.
        pageWidth = ps.PaperSize.Width - ps.Margins.Left - ps.Margins.Right
        pageHeight = ps.PaperSize.Height - ps.Margins.Top - ps.Margins.Bottom

        X1 = ps.Margins.Left
        X2 = X1 + 30

        ' In landscape the paper height serves as the width and the width as the height, because
        ' PaperSize keeps its portrait dimensions.
        If PrintDocument1.DefaultPageSettings.Landscape = True Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If

        ' Each run starts its page counter from zero.
        itm = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws one page for the selected tab from the text currently in its fields, so the
        ' results must be computed before printing. HasMorePages is always set to False, so every
        ' run prints a single page. Because PocetStran is Static, its count carries over from one
        ' run to the next.
        Static PocetStran As Integer
        Dim Jazyk As String = Language & "/Global/"
        'rectangle = tisknutelny region stranky Left Right Top Bottom uvniti je Margin
        With e.MarginBounds
            PocetStran += 1
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            e.Graphics.DrawString(TabControl1.SelectedTab.Text, tableFont, Brushes.Black, .Left + ModulIcon.Width + 5, .Top + ModulIcon.Height / 2 - tableFont.Height / 2)

            Dim pomRect As New Rectangle(.Left, .Top, ModulIcon.Width, ModulIcon.Height)
            e.Graphics.DrawImage(ModulIcon.Image, pomRect)

            Dim linePen As New Pen(Color.Black, 3)
            e.Graphics.DrawLine(linePen, .Left, .Top + ModulIcon.Height + 5, .Width + .Left, .Top + ModulIcon.Height + 5)
            linePen.Dispose()

            ' Y starts 30 units below the icon and grows after each drawn line by the font height
            ' plus a gap.
            Y = .Top + ModulIcon.Height + 30

            If TabControl1.SelectedTab.Name = "TabPage1" Then
                ' The heading goes at X1, and the picture and value lines are indented at X2.
                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10

                pomRect = New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
                ' The picture carries the check box captions drawn by Kresli, so they appear on
                ' paper too.
                e.Graphics.DrawImage(PictureBox1.Image, pomRect)
                Y += PictureBox1.Height + 15

                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20

                e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10

                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.Vysledek.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height

                e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)

            ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
                e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10

                pomRect = New Rectangle(X2, Y, PictureBox101.Width, PictureBox101.Height)
                e.Graphics.DrawImage(PictureBox101.Image, pomRect)
                Y += PictureBox101.Height + 15

                e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & InputBox101.TextBox.Text & " " & InputBox101.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20

                e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10

                e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.Vysledek.Text & " " & InputBox102.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height

                e.Graphics.DrawString(InputBox103.Popis.Text & ":   " & InputBox103.Vysledek.Text & " " & InputBox103.Jednotka.Text, itemFont, Brushes.Black, X2, Y)


            Else
                ' The power tab has no picture; its four inputs follow one another with no extra
                ' gap, and the phase count is printed without a unit.
                e.Graphics.DrawString(GroupBox202.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox201.Popis.Text & ":   " & InputBox201.TextBox.Text & " " & InputBox201.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox202.Popis.Text & ":   " & InputBox202.PopisVyber.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox203.Popis.Text & ":   " & InputBox203.TextBox.Text & " " & InputBox203.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox204.Popis.Text & ":   " & InputBox204.TextBox.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20

                e.Graphics.DrawString(GroupBox203.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10

                e.Graphics.DrawString(InputBox205.Popis.Text & ":   " & InputBox205.Vysledek.Text & " " & InputBox205.Jednotka.Text, itemFont, Brushes.Black, X2, Y)

            End If
            'Ukazka konce tisku
            Dim linePen2 As New Pen(Color.Black, 1)
            ' The footer line lies 28 units above the bottom margin edge, and the footer text 22
            ' units above it.
            e.Graphics.DrawLine(linePen2, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)
            linePen2.Dispose()

            'Text
            Dim TextSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, .Width)
            e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, .Left, .Top + .Height - 22)

            TextSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, .Width)
            e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, .Width + .Left - TextSize.Width, .Top + .Height - 22)
        End With
        itm += 1

        e.HasMorePages = False
        Exit Sub


    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Zaskrtavani CheckBoxu
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Moves the clicked box to the front when it becomes checked or to the end when it becomes
        ' unchecked; Checkit then restores two checked and one unchecked, and Nastav relabels.
        ' Example: from order 1,2,3, unchecking CheckBox1 gives 2,3,1, so CheckBox1 becomes the
        ' input. The early return while the flag is set stops Checkit's own changes from
        ' reordering the list.
        If CheckLogicBusy = True Then Exit Sub
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        boxes.Remove(chk)
        If chk.Checked Then
            boxes.Insert(0, chk) 'If being checked put it at front of the list
        Else
            boxes.Add(chk) 'If being unchecked put it at end of the list
        End If
        Checkit()
        Nastav()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Same reordering as the CheckBox1 handler.
        If CheckLogicBusy = True Then Exit Sub
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        boxes.Remove(chk)
        If chk.Checked Then
            boxes.Insert(0, chk) 'If being checked put it at front of the list
        Else
            boxes.Add(chk) 'If being unchecked put it at end of the list
        End If
        Checkit()
        Nastav()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Same reordering as the CheckBox1 handler.
        If CheckLogicBusy = True Then Exit Sub
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        boxes.Remove(chk)
        If chk.Checked Then
            boxes.Insert(0, chk) 'If being checked put it at front of the list
        Else
            boxes.Add(chk) 'If being unchecked put it at end of the list
        End If
        Checkit()
        Nastav()
    End Sub

    Private Sub CheckBox101_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox101.CheckedChanged
        ' Same reordering for the second tab, using boxes2, CheckLogicBusy2 and Checkit2.
        If CheckLogicBusy2 = True Then Exit Sub
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        boxes2.Remove(chk)
        If chk.Checked Then
            boxes2.Insert(0, chk) 'If being checked put it at front of the list
        Else
            boxes2.Add(chk) 'If being unchecked put it at end of the list
        End If
        Checkit2()
        Nastav()
    End Sub

    Private Sub CheckBox102_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox102.CheckedChanged
        ' Same reordering as the CheckBox101 handler.
        If CheckLogicBusy2 = True Then Exit Sub
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        boxes2.Remove(chk)
        If chk.Checked Then
            boxes2.Insert(0, chk) 'If being checked put it at front of the list
        Else
            boxes2.Add(chk) 'If being unchecked put it at end of the list
        End If
        Checkit2()
        Nastav()
    End Sub

    Private Sub CheckBox103_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox103.CheckedChanged
        ' Same reordering as the CheckBox101 handler.
        If CheckLogicBusy2 = True Then Exit Sub
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        boxes2.Remove(chk)
        If chk.Checked Then
            boxes2.Insert(0, chk) 'If being checked put it at front of the list
        Else
            boxes2.Add(chk) 'If being unchecked put it at end of the list
        End If
        Checkit2()
        Nastav()
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Ukladam posledni puvodni Tabpage
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        ' Saves the index of the tab just selected, which Modul_Load uses to reopen it; this also
        ' runs when Modul_Load itself selects a tab.
        SaveSetting("Setting\Veliciny_StrUIR", "TabPage", e.TabPageIndex.ToString)
    End Sub

#End Region
    Public Function GetGRaphicsObject() As Graphics
        ' Returns a Graphics that draws straight onto PictureBox1's image, which must be a Bitmap
        ' for the cast to succeed. The image is assigned back, so the picture box keeps showing
        ' that same bitmap. The caller owns the returned Graphics.
        Dim bm As Bitmap = CType(PictureBox1.Image, Bitmap)

        PictureBox1.Image = CType(bm, Image)

        'Start with the original bitmap from your picturebox
        Dim g As Graphics = Graphics.FromImage(CType(bm, Image))
        Return g
    End Function
#Region "Kresleni do obrazku"
    Private Sub Kresli()
        ' Writes the three check box captions into the bitmap itself, each right-aligned 15 pixels
        ' from the picture's right edge, at heights 1, 20 and 41. The text therefore stays in the
        ' image that PrintPage later draws.
        Dim g As Graphics = GetGRaphicsObject()
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim CernyTx As New SolidBrush(Cerna)
        g.DrawString(CheckBox1.Text, imgFont, Brushes.Black, PictureBox1.Width - g.MeasureString(CheckBox1.Text, imgFont).Width - 15, 1)
        g.DrawString(CheckBox2.Text, imgFont, Brushes.Black, PictureBox1.Width - g.MeasureString(CheckBox2.Text, imgFont).Width - 15, 20)
        g.DrawString(CheckBox3.Text, imgFont, Brushes.Black, PictureBox1.Width - g.MeasureString(CheckBox3.Text, imgFont).Width - 15, 41)

        Me.Invalidate() 'znovu vykresli formular
    End Sub
#End Region
End Class
