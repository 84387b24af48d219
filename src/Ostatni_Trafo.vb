''' <summary>
''' Sizes small EI-core transformers on two tabs. The first tab estimates the power of an existing
''' core from its height (mode 1) or designs a new transformer with one or two secondaries (mode 2);
''' the second tab designs an autotransformer. The radio buttons and the check box drive
''' RadioChanged and CheckChanged, which relabel, show and enable the shared InputBox controls. Each
''' Validating handler records range errors in its box's ErrorProvider, and Vypocet refuses to
''' compute while any error is recorded, then fills the Vysledek labels. Settings keep the mode,
''' tab, voltages and efficiencies, and the print handlers draw the current tab onto one page.
''' </summary>
Public Class Ostatni_Trafo
    ''' <summary>
    ''' Last primary voltage as text. Vypocet sets it in mode 2 and Modul_Load sets it on start.
    ''' RadioChanged copies it back into InputBox1 on every switch to mode 2, because in mode 1 that
    ''' box holds the core height instead.
    ''' </summary>
    Private Napeti As String
    ''' <summary>
    ''' Last core efficiency in percent as text, shared by both modes. Modul_Load and Vypocet set
    ''' it, and RadioChanged writes it into InputBox3 for mode 1 or into InputBox6 for mode 2.
    ''' </summary>
    Private Ucinnost As String
    ''' <summary>
    ''' Printable width and height in hundredths of an inch, the unit of PaperSize and Margins,
    ''' recomputed by PrintDocument1_BeginPrint for each print job.
    ''' </summary>
    Private pageWidth As Integer
    Private pageHeight As Integer
    ''' <summary>
    ''' Orientation chosen in the print dialog; TiskMenu copies it from the document's default page
    ''' settings after the user confirms.
    ''' </summary>
    Private tLandscape As Boolean = True
    Private MaxColums As Integer
    Private X As Integer
    Private X0 As Integer
    Private X01 As Integer
    Private X02 As Integer
    ''' <summary>
    ''' Left edge for section headings on the printed page; BeginPrint sets it to the left margin.
    ''' </summary>
    Private X1 As Integer
    Private X11 As Integer
    ''' <summary>
    ''' Indented column for item lines and pictures, set by BeginPrint to 30 units right of X1.
    ''' </summary>
    Private X2 As Integer
    Private W0 As Integer
    Private W1 As Integer
    Private W2 As Integer
    ''' <summary>
    ''' Vertical print cursor. PrintPage resets it below the header on each page and advances it
    ''' after every drawn line or image.
    ''' </summary>
    Private Y As Integer
    ''' <summary>
    ''' Page title font, sized by the shared VeliskostFontNadpis value; its Height also sets the
    ''' vertical centring of the title against the module icon.
    ''' </summary>
    Private tableFont As New System.Drawing.Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    ''' <summary>
    ''' Bold, underlined font for section headings such as the input and result group titles.
    ''' </summary>
    Private headerFont As New System.Drawing.Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    ''' <summary>
    ''' Font for every value line and for the footer; its Height is the step Y advances per printed
    ''' line.
    ''' </summary>
    Private itemFont As New System.Drawing.Font("Arial", 10)
    Private Korekce As Byte = 10
    ''' <summary>
    ''' Page counter that BeginPrint zeroes and PrintPage raises by one per page.
    ''' </summary>
    Private itm As Integer
    Private h As Integer

    ''' <summary>
    ''' Switches the first tab between mode 1 (RadioButton1: power of an existing core from its
    ''' height) and mode 2 (a new transformer). The same InputBox controls are reused with different
    ''' meanings, so each call relabels them, hides or shows them, resizes GroupBox2, GroupBox3 and
    ''' Panel2 to fit, and picks one of the three pictures. It then stores the mode under the Action
    ''' setting, which Modul_Load reads back.
    ''' </summary>
    Private Sub RadioChanged()
        Dim Path_Language As String = Language & "/Ostatni_Trafo/"
        Dim Path_Language2 As String = Language & "/Zapojeni_Usmernovace/"
        Dim Path_Language3 As String = Language & "/Tab_Jadra/"

        ' Clears inputs and results first. Smazat reads RadioButton1 to decide which inputs to
        ' keep, so it already sees the new mode here.
        Smazat()
        If RadioButton1.Checked Then
            ' Mode 1 has only one secondary, so the second-secondary check box is disabled.
            CheckBox1.Enabled = False
            ' In mode 1 InputBox1 holds the core height in mm rather than a voltage. That is why
            ' Smazat clears it in this mode and KontrolaInputBox1 checks it against 1 to 99.
            InputBox1.Popis.Text = Translate(Path_Language & "Item106", "Výška jádra") & " [ v ]"
            InputBox1.Jednotka.Text = "mm"
            InputBox2.Popis.Text = Translate(Path_Language2 & "Radio01", "Sekundární napětí")
            InputBox2.Jednotka.Text = "V"
            InputBox3.Popis.Text = Translate(Path_Language & "Item104", "Účinnost jádra")
            ' Restores the remembered efficiency, because the efficiency input is InputBox3 in
            ' mode 1 and InputBox6 in mode 2.
            InputBox3.TextBox.Text = Ucinnost
            InputBox3.Jednotka.Text = "%"
            InputBox4.Visible = False
            InputBox5.Visible = False
            InputBox6.Visible = False
            ' InputBox7 to InputBox9 become the three mode-1 outputs: power in VA, secondary
            ' current and core cross-section. All later boxes are hidden.
            InputBox7.Popis.Text = Translate(Path_Language & "Item07", "Výkon transformátoru")
            InputBox7.Jednotka.Text = "VA"
            InputBox8.Popis.Text = Translate(Path_Language & "Item08", "Sekundární proud")
            InputBox8.Jednotka.Text = "A"
            InputBox9.Popis.Text = Translate(Path_Language3 & "Item03", "Průřez jádra")
            InputBox9.Jednotka.Text = "cm" & ChrW(178)
            InputBox10.Visible = False
            InputBox11.Visible = False
            InputBox12.Visible = False
            InputBox13.Visible = False
            InputBox14.Visible = False
            InputBox15.Visible = False
            ' GroupBox2 ends 10 pixels below its last visible input and GroupBox3 starts 5 pixels
            ' below that, so the results block moves up to follow the shorter input block.
            GroupBox2.Height = InputBox3.Top + InputBox3.Height + 10
            GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
            GroupBox3.Height = InputBox9.Top + InputBox9.Height + 10
            ' Places PictureBox1 right of the inputs, roughly centred on the combined height of
            ' both group boxes. Example: GroupBox2 at top 100 with height 90, GroupBox3 height 110
            ' and a picture 150 high give 100 + 5 + (90 - 150) / 2 + 2.5 + 55 = 132.5, which Point
            ' receives as an Integer coordinate.
            PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 20, GroupBox2.Top + 5 + ((GroupBox2.Height - PictureBox1.Height) / 2) + 2.5 + (GroupBox3.Height / 2))
            ' Panel2 is sized to enclose the picture on the right and GroupBox3 at the bottom,
            ' plus a 5-pixel border.
            Panel2.Width = PictureBox1.Left + PictureBox1.Width + 5
            Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox1.Visible = True
            ' Stored as 1; Modul_Load treats only 1 as mode 1 and any other stored value as mode
            ' 2.
            SaveSetting("Setting\Ostatni_Trafo", "Action", "1")
        Else
            ' Mode 2 may use a second secondary winding, so the check box becomes usable and all
            ' fifteen boxes are shown. Whether the second-secondary boxes accept input is decided
            ' below from CheckBox1.
            CheckBox1.Enabled = True
            InputBox4.Visible = True
            InputBox5.Visible = True
            InputBox6.Visible = True
            InputBox10.Visible = True
            InputBox11.Visible = True
            InputBox12.Visible = True
            InputBox13.Visible = True
            InputBox14.Visible = True
            InputBox15.Visible = True
            InputBox1.Popis.Text = Translate(Path_Language2 & "Item01", "Primární napětí") & " [ Up ]"
            ' Restores the remembered primary voltage, since mode 1 left a core height in this box
            ' (or Smazat emptied it).
            InputBox1.TextBox.Text = Napeti
            InputBox1.Jednotka.Text = "V"
            InputBox2.Popis.Text = Translate(Path_Language2 & "Radio01", "Sekundární napětí") & " [ Us ]"
            InputBox2.Jednotka.Text = "V"
            InputBox3.Popis.Text = Translate(Path_Language & "Item08", "Sekundární proud") & " [ Is ]"
            InputBox3.Jednotka.Text = "A"
            ' InputBox4 and InputBox5 take the second secondary voltage and current; Vypocet reads
            ' them only when CheckBox1 is checked.
            InputBox4.Popis.Text = Translate(Path_Language2 & "Radio01", "Sekundární napětí") & " [ Us2 ]"
            InputBox4.Jednotka.Text = "V"
            InputBox5.Popis.Text = Translate(Path_Language & "Item08", "Sekundární proud") & " [ Is2 ]"
            InputBox5.Jednotka.Text = "A"
            ' The efficiency moves to InputBox6 in this mode, and KontrolaInputbox6 validates it
            ' at 40 to 100.
            InputBox6.Popis.Text = Translate(Path_Language & "Item104", "Účinnost jádra")
            InputBox6.TextBox.Text = Ucinnost
            InputBox6.Jednotka.Text = "%"
            ' Outputs in this mode: InputBox7 is the cross-section, InputBox8 the core height,
            ' InputBox9 the window area, and InputBox10 to InputBox15 hold the turns and wire
            ' diameters for the primary, the secondary and the second secondary.
            InputBox7.Popis.Text = Translate(Path_Language3 & "Item03", "Průřez jádra")
            InputBox7.Jednotka.Text = "cm" & ChrW(178)
            InputBox8.Popis.Text = Translate(Path_Language & "Item106", "Výška jádra")
            InputBox8.Jednotka.Text = "mm"
            InputBox9.Popis.Text = Translate(Path_Language & "Item09", "Plocha okénka")
            InputBox9.Jednotka.Text = "cm" & ChrW(178)
            InputBox10.Popis.Text = Translate(Path_Language & "Item107", "Počet závitů primárního vinutí")
            InputBox11.Popis.Text = Translate(Path_Language & "Item108", "Průměr primárního vinutí")
            InputBox12.Popis.Text = Translate(Path_Language & "Item109", "Počet závitů sekundárního vinutí")
            InputBox13.Popis.Text = Translate(Path_Language & "Item110", "Průměr sekundárního vinutí")
            InputBox14.Popis.Text = Translate(Path_Language & "Item109", "Počet závitů sekundárního vinutí") & " [ 2 ]"
            InputBox15.Popis.Text = Translate(Path_Language & "Item110", "Průměr sekundárního vinutí") & " [ 2 ]"
            ' Repeats the enabling and picture choice from CheckChanged together with the layout.
            ' RadioChanged also runs on load and on every mode change, and CheckChanged does not
            ' fire in those cases.
            If CheckBox1.Checked = False Then
                InputBox4.Enabled = False
                InputBox5.Enabled = False
                InputBox14.Enabled = False
                InputBox15.Enabled = False
                ' The group heights are the same for both check states, because the
                ' second-secondary boxes stay visible and are only disabled.
                GroupBox2.Height = InputBox6.Top + InputBox6.Height + 10
                GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
                GroupBox3.Height = InputBox15.Top + InputBox15.Height + 10
                ' Panel2's width follows whichever of PictureBox2 or PictureBox3 is being shown.
                Panel2.Width = PictureBox2.Left + PictureBox2.Width + 5
                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
                PictureBox1.Visible = False
                PictureBox3.Visible = False
                PictureBox2.Visible = True
            Else
                InputBox4.Enabled = True
                InputBox5.Enabled = True
                InputBox14.Enabled = True
                InputBox15.Enabled = True
                GroupBox2.Height = InputBox6.Top + InputBox6.Height + 10
                GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
                GroupBox3.Height = InputBox15.Top + InputBox15.Height + 10
                Panel2.Width = PictureBox3.Left + PictureBox3.Width + 5
                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox3.Visible = True
            End If
            ' Stored as 2, which Modul_Load maps back to RadioButton2.
            SaveSetting("Setting\Ostatni_Trafo", "Action", "2")
        End If
    End Sub
    ''' <summary>
    ''' Runs on every CheckBox1 change. Only the results are cleared, not the inputs, because the
    ''' entered voltages and currents still apply when a second secondary is added or removed.
    ''' Disabled second-secondary boxes are skipped by Vypocet and by the printout, which tests
    ''' InputBox4.Enabled and InputBox14.Enabled. The state is saved under Check01 as 0 or 1.
    ''' </summary>
    Private Sub CheckChanged()
        SmazatVysledky()
        If CheckBox1.Checked = False Then
            InputBox4.Enabled = False
            InputBox5.Enabled = False
            InputBox14.Enabled = False
            InputBox15.Enabled = False
            PictureBox1.Visible = False
            PictureBox3.Visible = False
            PictureBox2.Visible = True
            SaveSetting("Setting\Ostatni_Trafo", "Check01", "0")
        Else
            InputBox4.Enabled = True
            InputBox5.Enabled = True
            InputBox14.Enabled = True
            InputBox15.Enabled = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False
            PictureBox3.Visible = True
            SaveSetting("Setting\Ostatni_Trafo", "Check01", "1")
        End If


    End Sub

    ''' <summary>
    ''' Checks the text of InputBox1 against the range for the current mode, returning False with a
    ''' translated message in StrError when it fails. An empty string passes, because Vypocet
    ''' handles empty fields by returning without computing. In mode 1 the value is a core height of
    ''' 1 to 99 mm, otherwise a primary voltage of 1 to 999 V. Text that CDbl cannot convert under
    ''' the current culture falls into the Catch and gets the same message. Example: 120 fails in
    ''' mode 1 but passes in mode 2.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 1

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If
        If RadioButton1.Checked Then
            Try
                ' Both bounds are inclusive: 1 and 99 pass, while 0.5 and 99.5 fail.
                Chyba = CDbl(RN) < 1 Or CDbl(RN) > 99
                If Chyba Then
                    StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mm; 99 mm"
                    Return False
                    Exit Try
                End If
            Catch
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mm; 99 mm"
                Return False
                Exit Function
            End Try
        Else
            Try
                Chyba = CDbl(RN) < 1 Or CDbl(RN) > 999
                If Chyba Then
                    StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                    Return False
                    Exit Try
                End If
            Catch
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
                Exit Function
            End Try
        End If

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' On failure the message is stored in the box's ErrorProvider and focus goes back to the text
    ''' box. The event is not cancelled, so it is the stored error, not blocked focus, that stops
    ''' Vypocet. On success the error is cleared, so the GetError check in Vypocet sees none for
    ''' this box.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String

        If KontrolaInputBox1(InputBox1.TextBox.Text, StrError) = False Then
            Me.InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            Me.InputBox1.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the secondary voltage, used in both modes: 1 to 999 V inclusive. Empty text passes,
    ''' and non-numeric text fails through the Catch with the same message.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 2

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If

        Try
            ' Vypocet divides by this value in mode 1, and the lower bound of 1 keeps that divisor
            ' positive for any validated entry.
            Chyba = CDbl(RN) < 1 Or CDbl(RN) > 999
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Same pattern as InputBox1_Validating: it records or clears the error that Vypocet later
    ''' reads.
    ''' </summary>
    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim StrError As String

        If KontrolaInputBox2(InputBox2.TextBox.Text, StrError) = False Then
            Me.InputBox2.ErrorProvider.SetError(InputBox2.TextBox, StrError)
            Me.InputBox2.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Mode-dependent, like KontrolaInputBox1. In mode 1 InputBox3 is the efficiency, 40 to 100 %;
    ''' in mode 2 it is the secondary current, 0.1 to 99 A. CDbl parses with the current culture's
    ''' decimal separator, which matches the comma shown in the message only on systems that use a
    ''' comma.
    ''' </summary>
    Private Function KontrolaInputbox3(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 3

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If
        If RadioButton1.Checked Then
            Try
                Chyba = CDbl(RN) < 40 Or CDbl(RN) > 100
                If Chyba Then
                    StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
                    Return False
                    Exit Try
                End If
            Catch
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
                Return False
                Exit Function
            End Try
        Else
            Try
                Chyba = CDbl(RN) < 0.1 Or CDbl(RN) > 99
                If Chyba Then
                    StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 A; 99 A"
                    Return False
                    Exit Try
                End If
            Catch
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 A; 99 A"
                Return False
                Exit Function
            End Try
        End If

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox3 error according to the mode-dependent check above.
    ''' </summary>
    Private Sub Inputbox3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox3.Validating
        Dim StrError As String

        If KontrolaInputbox3(InputBox3.TextBox.Text, StrError) = False Then
            Me.InputBox3.ErrorProvider.SetError(InputBox3.TextBox, StrError)
            Me.InputBox3.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox3.ErrorProvider.SetError(InputBox3.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the second secondary voltage, 1 to 999 V; it only matters to Vypocet when CheckBox1
    ''' is checked.
    ''' </summary>
    Private Function KontrolaInputbox4(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 4

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If
        Try
            Chyba = CDbl(RN) < 1 Or CDbl(RN) > 999
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox4 error. Vypocet consults that error only in the two-secondary
    ''' variant.
    ''' </summary>
    Private Sub Inputbox4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox4.Validating
        Dim StrError As String

        If KontrolaInputbox4(InputBox4.TextBox.Text, StrError) = False Then
            Me.InputBox4.ErrorProvider.SetError(InputBox4.TextBox, StrError)
            Me.InputBox4.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox4.ErrorProvider.SetError(InputBox4.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the second secondary current, 0.1 to 99 A, the same range mode 2 uses for InputBox3.
    ''' </summary>
    Private Function KontrolaInputbox5(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 5

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If

        Try
            Chyba = CDbl(RN) < 0.1 Or CDbl(RN) > 99
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 A; 99 A"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 A; 99 A"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox5 error for the two-secondary variant of Vypocet.
    ''' </summary>
    Private Sub Inputbox5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox5.Validating
        Dim StrError As String

        If KontrolaInputbox5(InputBox5.TextBox.Text, StrError) = False Then
            Me.InputBox5.ErrorProvider.SetError(InputBox5.TextBox, StrError)
            Me.InputBox5.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox5.ErrorProvider.SetError(InputBox5.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the mode-2 efficiency, 40 to 100 %, the same range Modul_Load accepts for the stored
    ''' UTr setting before falling back to 80.
    ''' </summary>
    Private Function KontrolaInputbox6(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 6

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If

        Try
            Chyba = CDbl(RN) < 40 Or CDbl(RN) > 100
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox6 error, which blocks both mode-2 variants of Vypocet.
    ''' </summary>
    Private Sub Inputbox6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox6.Validating
        Dim StrError As String

        If KontrolaInputbox6(InputBox6.TextBox.Text, StrError) = False Then
            Me.InputBox6.ErrorProvider.SetError(InputBox6.TextBox, StrError)
            Me.InputBox6.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox6.ErrorProvider.SetError(InputBox6.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the autotransformer primary voltage, 1 to 999 V. The check that it exceeds the
    ''' secondary voltage is in Vypocet, not here, because it compares two boxes.
    ''' </summary>
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 101

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If

        Try
            Chyba = CDbl(RN) < 1 Or CDbl(RN) > 999
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox101 error for the autotransformer branch of Vypocet.
    ''' </summary>
    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim StrError As String

        If KontrolaInputBox101(InputBox101.TextBox.Text, StrError) = False Then
            Me.InputBox101.ErrorProvider.SetError(InputBox101.TextBox, StrError)
            Me.InputBox101.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the autotransformer secondary voltage, 1 to 999 V.
    ''' </summary>
    Private Function KontrolaInputBox102(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 102

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If
        Try
            Chyba = CDbl(RN) < 1 Or CDbl(RN) > 999
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox102 error.
    ''' </summary>
    Private Sub InputBox102_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating
        Dim StrError As String

        If KontrolaInputBox102(InputBox102.TextBox.Text, StrError) = False Then
            Me.InputBox102.ErrorProvider.SetError(InputBox102.TextBox, StrError)
            Me.InputBox102.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the load power, 1 to 999 W; Vypocet divides it by both voltages.
    ''' </summary>
    Private Function KontrolaInputBox103(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 103

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If
        Try
            Chyba = CDbl(RN) < 1 Or CDbl(RN) > 999
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 W; 999 W"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 1 W; 999 W"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox103 error.
    ''' </summary>
    Private Sub InputBox103_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox103.Validating
        Dim StrError As String

        If KontrolaInputBox103(InputBox103.TextBox.Text, StrError) = False Then
            Me.InputBox103.ErrorProvider.SetError(InputBox103.TextBox, StrError)
            Me.InputBox103.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox103.ErrorProvider.SetError(InputBox103.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Checks the autotransformer efficiency, 40 to 100 %, the same range Modul_Load accepts for
    ''' the stored UTr2 setting.
    ''' </summary>
    Private Function KontrolaInputBox104(ByVal RN As String, ByRef StrError As String) As Boolean 'Input 104

        Dim Path_Language2 As String = Language & "/Global/"

        Dim Chyba As Boolean

        If RN.Length = 0 Then
            Return True
            Exit Function
        End If
        Try
            Chyba = CDbl(RN) < 40 Or CDbl(RN) > 100
            If Chyba Then
                StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
                Return False
                Exit Try
            End If
        Catch
            StrError = Translate(Path_Language2 & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
            Return False
            Exit Function
        End Try

        Return True
        Exit Function
    End Function
    ''' <summary>
    ''' Records or clears the InputBox104 error.
    ''' </summary>
    Private Sub InputBox104_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox104.Validating
        Dim StrError As String

        If KontrolaInputBox104(InputBox104.TextBox.Text, StrError) = False Then
            Me.InputBox104.ErrorProvider.SetError(InputBox104.TextBox, StrError)
            Me.InputBox104.TextBox.Focus()
            Exit Sub
        Else
            Me.InputBox104.ErrorProvider.SetError(InputBox104.TextBox, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Clears the current tab for a fresh entry while keeping the values that are usually reused.
    ''' On the first tab it clears the secondary voltage, the second secondary inputs and all
    ''' results. Mode 1 also clears the core height but keeps the efficiency in InputBox3. Mode 2
    ''' keeps the primary voltage in InputBox1 and the efficiency in InputBox6 but clears the
    ''' current in InputBox3. On the second tab the primary voltage and efficiency stay, and only
    ''' the secondary voltage, power and results are cleared.
    ''' </summary>
    Public Sub Smazat()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            InputBox2.Focus()
            If RadioButton1.Checked = True Then
                InputBox1.TextBox.Text = String.Empty
            End If
            InputBox2.TextBox.Text = String.Empty
            If RadioButton1.Checked = False Then
                InputBox3.TextBox.Text = String.Empty
            End If
            InputBox4.TextBox.Text = String.Empty
            InputBox5.TextBox.Text = String.Empty
            InputBox7.Vysledek.Text = String.Empty
            InputBox8.Vysledek.Text = String.Empty
            InputBox9.Vysledek.Text = String.Empty
            InputBox10.Vysledek.Text = String.Empty
            InputBox11.Vysledek.Text = String.Empty
            InputBox12.Vysledek.Text = String.Empty
            InputBox13.Vysledek.Text = String.Empty
            InputBox14.Vysledek.Text = String.Empty
            InputBox15.Vysledek.Text = String.Empty
            ' Focus passes through the panel and then lands on the first box the user fills in for
            ' the current mode: the core height in mode 1, the secondary voltage in mode 2.
            Panel2.Focus()
            If RadioButton1.Checked Then
                InputBox1.Focus()
            Else
                InputBox2.Focus()
            End If
        Else
            InputBox101.Focus()
            InputBox102.TextBox.Text = String.Empty
            InputBox103.TextBox.Text = String.Empty
            InputBox105.Vysledek.Text = String.Empty
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty
            InputBox108.Vysledek.Text = String.Empty
            InputBox109.Vysledek.Text = String.Empty
            InputBox110.Vysledek.Text = String.Empty
            ' On the autotransformer tab focus ends on the secondary voltage, since the primary
            ' voltage is kept.
            Panel102.Focus()
            InputBox102.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empties only the result labels of the first tab, leaves every input alone, and ends with
    ''' focus on the secondary voltage box. CheckChanged uses it because a check-box change makes
    ''' the results stale but not the inputs.
    ''' </summary>
    Public Sub SmazatVysledky()
        InputBox2.Focus()
        InputBox7.Vysledek.Text = String.Empty
        InputBox8.Vysledek.Text = String.Empty
        InputBox9.Vysledek.Text = String.Empty
        InputBox10.Vysledek.Text = String.Empty
        InputBox11.Vysledek.Text = String.Empty
        InputBox12.Vysledek.Text = String.Empty
        InputBox13.Vysledek.Text = String.Empty
        InputBox14.Vysledek.Text = String.Empty
        InputBox15.Vysledek.Text = String.Empty
        Panel2.Focus()
        InputBox2.Focus()
    End Sub

    ''' <summary>
    ''' Computes the current tab. Each branch first refuses to run while any relevant box still has
    ''' an error recorded by its Validating handler, then returns silently if any required box is
    ''' empty, so an empty field never produces a message. Results go into the Vysledek labels,
    ''' formatted with the shared Desetiny pattern, or as whole numbers for turn counts. Any
    ''' exception during the arithmetic is reported through StandardChyba.
    ''' </summary>
    Public Sub Vypocet()

        Dim Path_Language2 As String = Language & "/Global/"
        Dim Path_Language1 As String = Language & "/Ostatni_Trafo/"

        If TabControl1.SelectedTab.Name = "TabPage1" Then

            If RadioButton1.Checked Then
                ' Mode 1 needs only InputBox1 to InputBox3, so errors left in the hidden boxes do
                ' not block it.
                If (InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> String.Empty) Or (InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> String.Empty) Or _
                   (InputBox3.ErrorProvider.GetError(InputBox3.TextBox) <> String.Empty) Then
                    MessageBox.Show(Translate(Path_Language2 & "Info02", "Oprav všechny chyby") & ".", Translate(Path_Language2 & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Or _
                   InputBox3.TextBox.Text = String.Empty Then
                    Exit Sub
                End If

                Dim x(2) As Double
                Dim Hodnota As Double
                Dim I As String
                Dim Ucinnost_N As Double

                ' Remembering the efficiency lets RadioChanged put it back after a mode switch and
                ' lets FormClosing save it.
                Ucinnost = CDbl(InputBox3.TextBox.Text)
                Ucinnost_N = Ucinnost / 100

                Try
                    ' Mode 1 trace with core height 30 mm, 12 V and 80 %: cross-section (30 /
                    ' 10)^2 = 9, power (9 × 0.8)^2 × 0.9 = 46.656, current 46.656 / 12 = 3.888.
                    x(0) = (CDbl(InputBox1.TextBox.Text) / 10) ^ 2 'Průřez jádra
                    x(1) = (x(0) * Ucinnost_N) ^ 2 * 0.9 'Vykon transformatoru
                    x(2) = x(1) / CDbl(InputBox2.TextBox.Text) 'Sekundarni proud

                    InputBox7.Vysledek.Text = Format(x(1), Desetiny)
                    I = String.Empty
                    Hodnota = x(2)
                    PrevJednotek(Hodnota, I, 3, 4)
                    InputBox8.Vysledek.Text = Format(Hodnota, Desetiny)
                    If CDbl(I) = 3 Then InputBox8.Jednotka.Text = "mA" Else InputBox8.Jednotka.Text = "A"
                    InputBox9.Vysledek.Text = Format(x(0), Desetiny)

                Catch ex As Exception
                    StandardChyba()
                End Try
            Else
                ' Mode 2 with one secondary: InputBox4 and InputBox5 are ignored, even if they
                ' hold text or recorded errors.
                If CheckBox1.Checked = False Then
                    If (InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> String.Empty) Or (InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> String.Empty) Or _
                       (InputBox3.ErrorProvider.GetError(InputBox3.TextBox) <> String.Empty) Or (InputBox6.ErrorProvider.GetError(InputBox6.TextBox) <> String.Empty) Then
                        MessageBox.Show(Translate(Path_Language2 & "Info02", "Oprav všechny chyby") & ".", Translate(Path_Language2 & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Or _
                       InputBox3.TextBox.Text = String.Empty Or InputBox6.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    Dim x(10) As Double
                    Dim Ucinnost_N As Double

                    ' Stored before the arithmetic so that RadioChanged and FormClosing see the
                    ' values actually used.
                    Napeti = CDbl(InputBox1.TextBox.Text)
                    Ucinnost = CDbl(InputBox6.TextBox.Text)
                    Ucinnost_N = Ucinnost / 100

                    Try
                        ' Trace with 230 V primary, 12 V and 2 A secondary, 80 %: x0 = 12 × 2 + 1
                        ' = 25, x1 = 25 / 0.8 = 31.25, x2 = √31.25 ≈ 5.590, x3 = 5.590 / 0.9 ≈
                        ' 6.211, x4 = 31.25 / (0.6 × 6.211) ≈ 8.385, x5 = 45 / 5.590 ≈ 8.050.
                        x(0) = CDbl(InputBox2.TextBox.Text) * CDbl(InputBox3.TextBox.Text) + 1
                        x(1) = x(0) / Ucinnost_N
                        x(2) = x(1) ^ 0.5
                        x(3) = x(2) / 0.9
                        x(4) = x(1) / (0.6 * x(3))
                        x(5) = 45 / x(2)
                        ' Primary turns 230 × 8.050 × 0.98 ≈ 1814 and secondary turns 12 × 8.050 ×
                        ' 1.04 ≈ 100 for the trace above; both windings scale the same x5 by
                        ' different factors.
                        x(6) = CDbl(InputBox1.TextBox.Text) * x(5) * 0.98
                        x(7) = CDbl(InputBox2.TextBox.Text) * x(5) * 1.04
                        ' Wire diameters for the trace: primary √(31.25 / 230 / 2) ≈ 0.261 and
                        ' secondary √(2 / 2) = 1. The core height is √6.211 × 10 ≈ 24.92.
                        x(8) = (x(1) / CDbl(InputBox1.TextBox.Text) / 2) ^ 0.5
                        x(9) = (CDbl(InputBox3.TextBox.Text) / 2) ^ 0.5
                        x(10) = (x(3)) ^ 0.5 * 10

                        ' Outputs are not in array order: x3 goes to InputBox7, x10 to InputBox8
                        ' and x4 to InputBox9, matching the labels RadioChanged gives those boxes.
                        InputBox7.Vysledek.Text = Format(x(3), Desetiny)
                        InputBox8.Vysledek.Text = Format(x(10), Desetiny)
                        InputBox9.Vysledek.Text = Format(x(4), Desetiny)
                        ' Turn counts use the format "0", a whole number rounded from the Double.
                        InputBox10.Vysledek.Text = Format(x(6), "0")
                        InputBox11.Vysledek.Text = Format(x(8), Desetiny)
                        InputBox12.Vysledek.Text = Format(x(7), "0")
                        InputBox13.Vysledek.Text = Format(x(9), Desetiny)

                    Catch ex As Exception
                        StandardChyba()
                    End Try
                Else
                    ' Two-secondary variant: the same error and empty checks, extended to
                    ' InputBox4 and InputBox5.
                    If (InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> String.Empty) Or (InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> String.Empty) Or _
                       (InputBox3.ErrorProvider.GetError(InputBox3.TextBox) <> String.Empty) Or (InputBox4.ErrorProvider.GetError(InputBox4.TextBox) <> String.Empty) Or _
                       (InputBox5.ErrorProvider.GetError(InputBox5.TextBox) <> String.Empty) Or (InputBox6.ErrorProvider.GetError(InputBox6.TextBox) <> String.Empty) Then
                        MessageBox.Show(Translate(Path_Language2 & "Info02", "Oprav všechny chyby") & ".", Translate(Path_Language2 & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Or _
                       InputBox3.TextBox.Text = String.Empty Or InputBox4.TextBox.Text = String.Empty Or _
                       InputBox5.TextBox.Text = String.Empty Or InputBox6.TextBox.Text = String.Empty Then
                        Exit Sub
                    End If

                    Dim x(12) As Double
                    Dim Ucinnost_N As Double

                    Napeti = CDbl(InputBox1.TextBox.Text)
                    Ucinnost = CDbl(InputBox6.TextBox.Text)
                    Ucinnost_N = Ucinnost / 100

                    Try
                        ' Both secondary loads add into one power before the +1, e.g. 12 V × 2 A +
                        ' 5 V × 1 A + 1 = 30. From there the chain matches the single-secondary
                        ' one, with the indices shifted for the extra turn count and diameter.
                        x(0) = (CDbl(InputBox2.TextBox.Text) * CDbl(InputBox3.TextBox.Text)) + (CDbl(InputBox4.TextBox.Text) * CDbl(InputBox5.TextBox.Text)) + 1
                        x(1) = x(0) / Ucinnost_N
                        x(2) = x(1) ^ 0.5
                        x(3) = x(2) / 0.9
                        x(4) = x(1) / (0.6 * x(3))
                        x(5) = 45 / x(2)
                        x(6) = CDbl(InputBox1.TextBox.Text) * x(5) * 0.98
                        x(7) = CDbl(InputBox2.TextBox.Text) * x(5) * 1.04
                        ' The second secondary gets its own turn count, using the same 1.04 factor
                        ' as the first.
                        x(8) = CDbl(InputBox4.TextBox.Text) * x(5) * 1.04
                        x(9) = (x(1) / CDbl(InputBox1.TextBox.Text) / 2) ^ 0.5
                        x(10) = (CDbl(InputBox3.TextBox.Text) / 2) ^ 0.5
                        x(11) = (CDbl(InputBox5.TextBox.Text) / 2) ^ 0.5
                        x(12) = (x(3)) ^ 0.5 * 10

                        ' x3, x12 and x4 fill the cross-section, height and window-area boxes, and
                        ' the second-secondary results go into InputBox14 and InputBox15.
                        InputBox7.Vysledek.Text = Format(x(3), Desetiny)
                        InputBox8.Vysledek.Text = Format(x(12), Desetiny)
                        InputBox9.Vysledek.Text = Format(x(4), Desetiny)
                        InputBox10.Vysledek.Text = Format(x(6), "0")
                        InputBox11.Vysledek.Text = Format(x(9), Desetiny)
                        InputBox12.Vysledek.Text = Format(x(7), "0")
                        InputBox13.Vysledek.Text = Format(x(10), Desetiny)
                        InputBox14.Vysledek.Text = Format(x(8), "0")
                        InputBox15.Vysledek.Text = Format(x(11), Desetiny)

                    Catch ex As Exception
                        StandardChyba()
                    End Try
                End If
            End If

        Else
            ' Autotransformer branch: all four inputs must be free of recorded errors and
            ' non-empty.
            If (InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> String.Empty) Or (InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> String.Empty) Or _
               (InputBox103.ErrorProvider.GetError(InputBox103.TextBox) <> String.Empty) Or (InputBox104.ErrorProvider.GetError(InputBox104.TextBox) <> String.Empty) Then
                MessageBox.Show(Translate(Path_Language2 & "Info02", "Oprav všechny chyby") & ".", Translate(Path_Language2 & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If InputBox101.TextBox.Text = String.Empty Or InputBox102.TextBox.Text = String.Empty Or _
               InputBox103.TextBox.Text = String.Empty Or InputBox104.TextBox.Text = String.Empty Then
                Exit Sub
            End If

            Dim x(10) As Double
            Dim Ucinnost_N As Double

            Ucinnost_N = CDbl(InputBox104.TextBox.Text) / 100

            Try
                ' Up must be strictly greater than Us. A greater Us and equal voltages each get
                ' their own message, and focus returns to the primary voltage box. Passing both
                ' checks makes 1 - Us / Up positive, so x3 and x4 are positive and x5 never
                ' divides by zero.
                If CDbl(InputBox102.TextBox.Text) > CDbl(InputBox101.TextBox.Text) Then
                    MessageBox.Show(Translate(Path_Language1 & "Err01", "Primární napětí je menší než sekundární") & ".", Translate(Path_Language2 & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    InputBox101.Focus()
                    Exit Sub
                End If
                If CDbl(InputBox102.TextBox.Text) = CDbl(InputBox101.TextBox.Text) Then
                    MessageBox.Show(Translate(Path_Language1 & "Err02", "Primární napětí je stejné jako sekundární") & ".", Translate(Path_Language2 & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    InputBox101.Focus()
                    Exit Sub
                End If
                ' Trace with Up 230 V, Us 110 V and 100 W: x0 = 100 / 230 ≈ 0.435 and x1 = 100 /
                ' 110 ≈ 0.909 are the power over each voltage, x2 ≈ 0.474 is their difference, x3
                ' = 100 × (1 - 110 / 230) ≈ 52.17 and x4 = 7 × √(52.17 / 50) ≈ 7.151.
                x(0) = CDbl(InputBox103.TextBox.Text) / CDbl(InputBox101.TextBox.Text)
                x(1) = CDbl(InputBox103.TextBox.Text) / CDbl(InputBox102.TextBox.Text)
                x(2) = x(1) - x(0)
                x(3) = CDbl(InputBox103.TextBox.Text) * (1 - (CDbl(InputBox102.TextBox.Text) / CDbl(InputBox101.TextBox.Text)))
                x(4) = 7 * (x(3) / 50) ^ 0.5
                ' For the trace, x5 = 10000 / (4.44 × 7.151 × 50) ≈ 6.30 per volt. The secondary
                ' count is 110 × 6.30 ≈ 693, and the count shown as primary is only the difference
                ' (230 - 110) × 6.30 ≈ 756.
                x(5) = 10000 / (4.44 * x(4) * 50)
                x(6) = CDbl(InputBox102.TextBox.Text) * x(5)
                x(7) = (CDbl(InputBox101.TextBox.Text) - CDbl(InputBox102.TextBox.Text)) * x(5)
                ' Diameters for the trace: √(0.435 / 2.355) ≈ 0.430 from x0 and √(0.474 / 2.355) ≈
                ' 0.449 from the difference x2. The height is √7.151 × 10 ≈ 26.74.
                x(8) = (x(0) / 2.355) ^ 0.5
                x(9) = (x(2) / 2.355) ^ 0.5
                x(10) = (x(4)) ^ 0.5 * 10

                ' x7 goes to InputBox107 and x6 to InputBox109, following the labels set in
                ' NahrajList.
                InputBox105.Vysledek.Text = Format(x(4), Desetiny)
                InputBox106.Vysledek.Text = Format(x(10), Desetiny)
                InputBox107.Vysledek.Text = Format(x(7), "0")
                InputBox108.Vysledek.Text = Format(x(8), Desetiny)
                InputBox109.Vysledek.Text = Format(x(6), "0")
                InputBox110.Vysledek.Text = Format(x(9), Desetiny)

            Catch ex As Exception
                StandardChyba()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows a maximised, anti-aliased preview of PrintDocument1. The dialog is created on each
    ''' call and disposed in Finally, even when showing it fails.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PrintPreviewDialog1 As New PrintPreviewDialog
        Try
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            StandardChyba()
        Finally
            PrintPreviewDialog1.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight away with the document's current settings, without a dialog; failures go to
    ''' StandardChyba.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the printer and settings first, and prints only when the dialog returns
    ''' OK. The chosen orientation is copied into tLandscape before printing.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = Me.PrintDocument1
            Dim DR As DialogResult = PrintDialog1.ShowDialog()
            If DR = Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Translates the fixed texts of both tabs and lays out the parts whose size does not depend on
    ''' the mode: GroupBox1 height, the check box beside RadioButton2, group widths, and the places
    ''' of PictureBox2 and PictureBox3. The second tab's layout is set completely here and is not
    ''' touched again. Modul_Load calls this before RadioChanged, which then sets the mode-dependent
    ''' heights.
    ''' </summary>
    Private Sub NahrajList()
        Dim Path_Language1 As String = Language & "/Ostatni_Trafo/"
        Dim Path_Language2 As String = Language & "/Global/"
        Dim Path_Language3 As String = Language & "/Zapojeni_Usmernovace/"
        Dim Path_Language4 As String = Language & "/Tab_Jadra/"

        TabPage1.Text = Translate(Path_Language1 & "TabPage01", "Transformátor s jádrem") & " EI"
        GroupBox1.Text = Translate(Path_Language2 & "Group01", "Typ výpočtu")
        GroupBox2.Text = Translate(Path_Language2 & "Group03", "Zadání")
        GroupBox3.Text = Translate(Path_Language2 & "Group04", "Výsledek")
        RadioButton1.Text = Translate(Path_Language1 & "Radio01", "Výkon neznámého transformátoru")
        RadioButton2.Text = Translate(Path_Language1 & "Radio02", "Nový transformátor")
        CheckBox1.Text = Translate(Path_Language1 & "Check01", "Dvě sekundární vinutí")

        GroupBox1.Height = RadioButton2.Top + RadioButton2.Height + 10
        ' The check box sits 30 pixels right of RadioButton2, so it follows that button's
        ' translated width.
        CheckBox1.Left = RadioButton2.Left + RadioButton2.Width + 30

        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        ' GroupBox2, GroupBox3, GroupBox102 and GroupBox103 all take this width, derived from
        ' InputBox1.
        GroupBox2.Width = InputBox1.Left + InputBox1.Width + 10
        GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox3.Width = GroupBox2.Width

        ' PictureBox2 and PictureBox3 share one place, only one is visible at a time, and both are
        ' centred against GroupBox2 as it stands at this point.
        PictureBox2.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, GroupBox2.Top + ((GroupBox2.Height - PictureBox2.Height) / 2))
        PictureBox3.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, GroupBox2.Top + ((GroupBox2.Height - PictureBox3.Height) / 2))

        TabPage2.Text = Translate(Path_Language1 & "TabPage02", "Autotransformátor s jádrem") & " EI"
        GroupBox102.Text = Translate(Path_Language2 & "Group03", "Zadání")
        GroupBox103.Text = Translate(Path_Language2 & "Group04", "Výsledek")
        InputBox101.Popis.Text = Translate(Path_Language3 & "Item01", "Primární napětí") & " [ Up ]"
        InputBox102.Popis.Text = Translate(Path_Language3 & "Radio01", "Sekundární napětí") & " [ Us ]"
        InputBox103.Popis.Text = Translate(Path_Language1 & "Item103", "Příkon spotřebiče")
        InputBox104.Popis.Text = Translate(Path_Language1 & "Item104", "Účinnost jádra")
        InputBox105.Popis.Text = Translate(Path_Language4 & "Item03", "Průřez jádra")
        InputBox106.Popis.Text = Translate(Path_Language1 & "Item106", "Výška jádra")
        InputBox107.Popis.Text = Translate(Path_Language1 & "Item107", "Počet závitů primárního vinutí")
        InputBox108.Popis.Text = Translate(Path_Language1 & "Item108", "Průměr primárního vinutí")
        InputBox109.Popis.Text = Translate(Path_Language1 & "Item109", "Počet závitů sekundárního vinutí")
        InputBox110.Popis.Text = Translate(Path_Language1 & "Item110", "Průměr sekundárního vinutí")

        ' The autotransformer inputs never change visibility, so this height is fixed once.
        GroupBox102.Height = InputBox104.Top + InputBox104.Height + 10
        GroupBox102.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox102.Width = InputBox1.Left + InputBox1.Width + 10

        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
        GroupBox103.Height = InputBox110.Top + InputBox110.Height + 10
        ' Same near-centring rule as PictureBox1 in RadioChanged, applied to the two
        ' autotransformer group boxes.
        PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, GroupBox102.Top + 5 + ((GroupBox102.Height - PictureBox101.Height) / 2) + 2.5 + (GroupBox103.Height / 2))
        GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox103.Width = GroupBox2.Width

        ' Panel102 encloses the picture and the results group, plus a 5-pixel border.
        Panel102.Width = PictureBox101.Left + PictureBox101.Width + 5
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
    End Sub
    ''' <summary>
    ''' Saves the reusable inputs only when they are non-empty, so a cleared box does not overwrite
    ''' the stored value. The first tab saves according to the mode: mode 2 saves the primary
    ''' voltage (UPrim) and the efficiency from InputBox6, mode 1 saves only the efficiency from
    ''' InputBox3, both under UTr, so the two modes share one stored efficiency. The autotransformer
    ''' values are saved in any mode under UPrim2 and UTr2.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If RadioButton2.Checked Then
            If InputBox1.TextBox.Text <> String.Empty Then
                SaveSetting("Setting\Ostatni_Trafo", "UPrim", InputBox1.TextBox.Text)
            End If
            If InputBox6.TextBox.Text <> String.Empty Then
                SaveSetting("Setting\Ostatni_Trafo", "UTr", InputBox6.TextBox.Text)
            End If
        Else
            If InputBox3.TextBox.Text <> String.Empty Then
                SaveSetting("Setting\Ostatni_Trafo", "UTr", InputBox3.TextBox.Text)
            End If
        End If
        If InputBox101.TextBox.Text <> String.Empty Then
            SaveSetting("Setting\Ostatni_Trafo", "UPrim2", InputBox101.TextBox.Text)
        End If
        If InputBox104.TextBox.Text <> String.Empty Then
            SaveSetting("Setting\Ostatni_Trafo", "UTr2", InputBox104.TextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' Startup order matters. NahrajList sets the texts and fixed layout, each InputBox is switched
    ''' to input (TextBox) or output (Vysledek) form, and then the stored mode, check state,
    ''' voltages, efficiencies and tab are restored. RadioChanged runs last, so its relabelling and
    ''' its call to Smazat see the restored values and the selected tab.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images.Item(55)

        ' Enter and Escape on this form trigger the shared cmdCal and cmdCls buttons.
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        NahrajList()

        ' Boxes 1 to 6 are inputs: the text box is shown and a fixed unit label replaces the unit
        ' combo; RadioChanged sets their texts later.
        With InputBox1
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        With InputBox2
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        With InputBox3
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        With InputBox4
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        With InputBox5
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        With InputBox6
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With

        ' Boxes 7 to 15 are outputs: the text box is hidden and the Vysledek label shows the
        ' result.
        With InputBox7
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        With InputBox8
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        With InputBox9
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
        End With
        ' Turn counts have no unit, hence the empty unit label; the diameters in InputBox11,
        ' InputBox13 and InputBox15 show mm.
        With InputBox10
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = String.Empty
            .Jednotka.Visible = True
        End With
        With InputBox11
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "mm"
            .Jednotka.Visible = True
        End With
        With InputBox12
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = String.Empty
            .Jednotka.Visible = True
        End With
        With InputBox13
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "mm"
            .Jednotka.Visible = True
        End With
        With InputBox14
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = String.Empty
            .Jednotka.Visible = True
        End With
        With InputBox15
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "mm"
            .Jednotka.Visible = True
        End With

        ' Autotransformer inputs with fixed units of V, V, W and %, since their meaning never
        ' changes.
        With InputBox101
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "V"
            .Jednotka.Visible = True
        End With
        With InputBox102
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "V"
            .Jednotka.Visible = True
        End With
        With InputBox103
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "W"
            .Jednotka.Visible = True
        End With
        With InputBox104
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "%"
            .Jednotka.Visible = True
        End With
        ' Autotransformer outputs: cross-section, height, two turn counts and two diameters.
        With InputBox105
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "cm" & ChrW(178)
            .Jednotka.Visible = True
        End With
        With InputBox106
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "mm"
            .Jednotka.Visible = True
        End With
        With InputBox107
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = String.Empty
            .Jednotka.Visible = True
        End With
        With InputBox108
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "mm"
            .Jednotka.Visible = True
        End With
        With InputBox109
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = String.Empty
            .Jednotka.Visible = True
        End With
        With InputBox110
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Text = "mm"
            .Jednotka.Visible = True
        End With

        ' Only 1 selects mode 1; a missing or different value falls back to mode 2. If this
        ' changes the checked button, RadioChanged runs here already, before the voltages below
        ' are loaded.
        Dim CheckSetting As String = ReadSetting("Setting\Ostatni_Trafo", "Action")
        If CheckSetting = "1" Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If

        ' Only 1 checks the box. If the state changes here, CheckChanged runs and saves the value
        ' back.
        Dim Check01 As String = ReadSetting("Setting\Ostatni_Trafo", "Check01")
        If Check01 = "1" Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        ' The stored primary voltage is kept only when strictly between 1 and 999, otherwise 230
        ' is used. It is not shown yet: RadioChanged puts it into InputBox1 when in mode 2.
        Napeti = ReadSetting("Setting\Ostatni_Trafo", "UPrim")
        If CDbl(Napeti) > 1 And CDbl(Napeti) < 999 Then
        Else
            Napeti = 230
        End If

        ' Same rule for the autotransformer primary voltage, which goes straight into InputBox101
        ' because that box has only one meaning.
        Dim Napeti2 As String = ReadSetting("Setting\Ostatni_Trafo", "UPrim2")
        If CDbl(Napeti2) > 1 And CDbl(Napeti2) < 999 Then
        Else
            Napeti2 = 230
        End If
        InputBox101.TextBox.Text = Napeti2

        ' The stored efficiency is kept when it is 40 to 100 inclusive, otherwise 80 is used. It
        ' is placed in InputBox6 now, and RadioChanged copies it into InputBox3 in mode 1.
        Ucinnost = ReadSetting("Setting\Ostatni_Trafo", "UTr")
        If CDbl(Ucinnost) >= 40 And CDbl(Ucinnost) <= 100 Then
        Else
            Ucinnost = 80
        End If
        InputBox6.TextBox.Text = Ucinnost

        Dim Ucinnost2 As String = ReadSetting("Setting\Ostatni_Trafo", "UTr2")
        If CDbl(Ucinnost2) >= 40 And CDbl(Ucinnost2) <= 100 Then
        Else
            Ucinnost2 = 80
        End If
        InputBox104.TextBox.Text = Ucinnost2

        ' Only 0 selects the first tab, anything else selects the second; TabControl1_Selected
        ' stores the index on each change.
        If ReadSetting("Setting\Ostatni_Trafo", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If

        ' Final pass with the restored values: it fills InputBox1 or the efficiency box for the
        ' mode, fixes the layout, and clears the rest through Smazat on the selected tab.
        RadioChanged()
    End Sub

    ''' <summary>
    ''' Runs once per print job, before any page. It names the job, applies the shared margins to
    ''' the document's default page settings, computes the printable size and the two text columns,
    ''' and resets the page counter. In landscape the paper's width and height are swapped: a 827 ×
    ''' 1169 sheet with margins of 50 all round gives 1069 × 727 instead of 727 × 1069.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        PrintDocument1.DocumentName = AppProductName + " - " + Label1.Text

        Dim pageSettings = PrintDocument1.DefaultPageSettings

        pageSettings.Margins.Left = tLeft
        pageSettings.Margins.Top = tTop
        pageSettings.Margins.Right = tRight
        pageSettings.Margins.Bottom = tbottom
        pageWidth = pageSettings.PaperSize.Width - pageSettings.Margins.Left - pageSettings.Margins.Right
        pageHeight = pageSettings.PaperSize.Height - pageSettings.Margins.Top - pageSettings.Margins.Bottom

        X1 = pageSettings.Margins.Left
        X2 = X1 + 30

        pageSettings = Nothing

        If PrintDocument1.DefaultPageSettings.Landscape Then
            Dim pageSettingsL = PrintDocument1.DefaultPageSettings

            pageWidth = pageSettingsL.PaperSize.Height - pageSettingsL.Margins.Left - pageSettingsL.Margins.Right
            pageHeight = pageSettingsL.PaperSize.Width - pageSettingsL.Margins.Top - pageSettingsL.Margins.Bottom

            X1 = pageSettingsL.Margins.Left
            X2 = X1 + 30

            pageSettingsL = Nothing
        End If
        itm = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim TableRectangle As Rectangle = e.MarginBounds

        h += 1
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        ' The title is vertically centred on the icon: its top is the icon's middle minus half the
        ' font height.
        e.Graphics.DrawString(TabControl1.SelectedTab.Text, tableFont, Brushes.Black, TableRectangle.Left + ModulIcon.Width + 5, TableRectangle.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))
        e.Graphics.DrawImage(ModulIcon.Image, New Rectangle(TableRectangle.Left, TableRectangle.Top, ModulIcon.Width, ModulIcon.Height))
        Using TopPen As New Pen(Color.Black, 3)
            e.Graphics.DrawLine(TopPen, TableRectangle.Left, TableRectangle.Top + ModulIcon.Height + 5, TableRectangle.Width + TableRectangle.Left, TableRectangle.Top + ModulIcon.Height + 5)
        End Using
        ' Content starts 30 units below the icon, leaving room for the rule drawn at icon height +
        ' 5.
        Y = TableRectangle.Top + ModulIcon.Height + 30

        If TabControl1.SelectedTab.Name = "TabPage1" Then
            e.Graphics.DrawString(GroupBox1.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            ' Mode 1 prints only InputBox1 to InputBox3 and the three results, matching what
            ' RadioChanged leaves visible.
            If RadioButton1.Checked Then
                e.Graphics.DrawString(RadioButton1.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20
                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                e.Graphics.DrawImage(PictureBox1.Image, New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height))
                Y += PictureBox1.Height + 15
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.TextBox.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20
                e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox7.Popis.Text & ":   " & InputBox7.Vysledek.Text & " " & InputBox7.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox8.Popis.Text & ":   " & InputBox8.Vysledek.Text & " " & InputBox8.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox9.Popis.Text & ":   " & InputBox9.Vysledek.Text & " " & InputBox9.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Else
                ' The mode line adds the check-box text when the second-secondary variant is
                ' active.
                If CheckBox1.Checked = False Then
                    e.Graphics.DrawString(RadioButton2.Text, itemFont, Brushes.Black, X2, Y)
                Else
                    e.Graphics.DrawString(RadioButton2.Text & " - " & CheckBox1.Text, itemFont, Brushes.Black, X2, Y)
                End If
                Y += itemFont.Height + 20
                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                If CheckBox1.Checked = False Then
                    e.Graphics.DrawImage(PictureBox2.Image, New Rectangle(X2, Y, PictureBox2.Width, PictureBox2.Height))
                    Y += PictureBox2.Height + 15
                Else
                    e.Graphics.DrawImage(PictureBox3.Image, New Rectangle(X2, Y, PictureBox3.Width, PictureBox3.Height))
                    Y += PictureBox3.Height + 15
                End If
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.TextBox.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                ' InputBox4.Enabled mirrors CheckBox1 through RadioChanged and CheckChanged, so
                ' the second-secondary input rows print only in that variant.
                If InputBox4.Enabled = True Then
                    Y += itemFont.Height
                    e.Graphics.DrawString(InputBox4.Popis.Text & ":   " & InputBox4.TextBox.Text & " " & InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                    Y += itemFont.Height
                    e.Graphics.DrawString(InputBox5.Popis.Text & ":   " & InputBox5.TextBox.Text & " " & InputBox5.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                End If

                Y += itemFont.Height
                e.Graphics.DrawString(InputBox6.Popis.Text & ":   " & InputBox6.TextBox.Text & " " & InputBox6.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20
                e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox7.Popis.Text & ":   " & InputBox7.Vysledek.Text & " " & InputBox7.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox8.Popis.Text & ":   " & InputBox8.Vysledek.Text & " " & InputBox8.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox9.Popis.Text & ":   " & InputBox9.Vysledek.Text & " " & InputBox9.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                ' Turn counts print without a unit, matching their empty unit labels.
                e.Graphics.DrawString(InputBox10.Popis.Text & ":   " & InputBox10.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox11.Popis.Text & ":   " & InputBox11.Vysledek.Text & " " & InputBox11.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox12.Popis.Text & ":   " & InputBox12.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
                e.Graphics.DrawString(InputBox13.Popis.Text & ":   " & InputBox13.Vysledek.Text & " " & InputBox13.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                ' The second-secondary results are printed only when their boxes are enabled, by
                ' the same rule as the inputs above.
                If InputBox14.Enabled = True Then
                    Y += itemFont.Height
                    e.Graphics.DrawString(InputBox14.Popis.Text & ":   " & InputBox14.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
                    Y += itemFont.Height
                    e.Graphics.DrawString(InputBox15.Popis.Text & ":   " & InputBox15.Vysledek.Text & " " & InputBox15.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                End If
            End If
        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            ' The autotransformer tab has no mode line, so it starts with the inputs heading and
            ' the picture.
            e.Graphics.DrawString(GroupBox102.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawImage(PictureBox101.Image, New Rectangle(X2, Y, PictureBox101.Width, PictureBox101.Height))
            Y += PictureBox101.Height + 15
            e.Graphics.DrawString(InputBox101.Popis.Text & ":   " & InputBox101.TextBox.Text & " " & InputBox101.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox102.Popis.Text & ":   " & InputBox102.TextBox.Text & " " & InputBox102.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox103.Popis.Text & ":   " & InputBox103.TextBox.Text & " " & InputBox103.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox104.Popis.Text & ":   " & InputBox104.TextBox.Text & " " & InputBox104.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height + 20
            e.Graphics.DrawString(GroupBox103.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawString(InputBox105.Popis.Text & ":   " & InputBox105.Vysledek.Text & " " & InputBox105.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox106.Popis.Text & ":   " & InputBox106.Vysledek.Text & " " & InputBox106.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox107.Popis.Text & ":   " & InputBox107.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox108.Popis.Text & ":   " & InputBox108.Vysledek.Text & " " & InputBox108.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox109.Popis.Text & ":   " & InputBox109.Vysledek.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(InputBox110.Popis.Text & ":   " & InputBox110.Vysledek.Text & " " & InputBox110.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        End If

        Using BottomPen As New Pen(Color.Black, 1)
            ' The footer rule sits 28 units above the bottom margin, and the footer text is drawn
            ' 22 units above that margin.
            e.Graphics.DrawLine(BottomPen, TableRectangle.Left, TableRectangle.Top + TableRectangle.Height - 28, TableRectangle.Width + TableRectangle.Left, TableRectangle.Top + TableRectangle.Height - 28)
        End Using

        Dim SizeF As SizeF = e.Graphics.MeasureString(AppProductName + " " + AppVerze, itemFont, TableRectangle.Width)
        e.Graphics.DrawString(AppProductName + " " + AppVerze, itemFont, Brushes.Black, TableRectangle.Left, TableRectangle.Top + TableRectangle.Height - 22)

        SizeF = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, TableRectangle.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, TableRectangle.Width + TableRectangle.Left - SizeF.Width, TableRectangle.Top + TableRectangle.Height - 22)


        itm += 1

        ' Single page: printing ends after this call.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the newly checked and the unchecked button, so testing Checked
    ''' makes RadioChanged run once per switch.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then RadioChanged()
    End Sub

    ''' <summary>
    ''' Same once-per-switch guard for RadioButton2.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then RadioChanged()
    End Sub

    ''' <summary>
    ''' Stores the index as the text 0 or 1 for Modul_Load to restore.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Ostatni_Trafo", "TabPage", e.TabPageIndex.ToString)
    End Sub

    ''' <summary>
    ''' Forwards every change, including one made by Modul_Load when it restores Check01.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        CheckChanged()
    End Sub

End Class
