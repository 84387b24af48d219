''' <summary>
''' Computes the relation between an amplifier's maximum output voltage, its residual output voltage
''' and the ratio between them in decibels. The user picks which of the three is unknown with three
''' radio buttons, enters the other two and gets the third. RadioChanged relabels the boxes for the
''' chosen case, fills the unit combos and stores the choice as the Action setting, which Modul_Load
''' reads back. The Validating handlers call the Kontrola functions and keep any range error in each
''' box's ErrorProvider, and Vypocet will not calculate while such an error is set. The print
''' routines render the inputs and the result as one page through PrintDocument1.
''' </summary>
Public Class Ostatni_Odstup

    ''' <summary>
    ''' Of these coordinates, the shown code uses X1 and X2, the label and value columns set in
    ''' BeginPrint, and Y, the running vertical position while a page is drawn.
    ''' </summary>
    Dim X, X0, X01, X02, X1, X11, X2, W0, W1, W2, Y As Integer
    ''' <summary>
    ''' Title font for the printed header; its size comes from VeliskostFontNadpis.
    ''' </summary>
    Dim tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Font("Arial", 10)
    Dim Korekce As Byte = 10
    ''' <summary>
    ''' Page counter for a print job: reset to zero in BeginPrint and increased once per PrintPage
    ''' call.
    ''' </summary>
    Dim itm As Integer

    ''' <summary>
    ''' Reconfigures the form for the checked radio button. Each input box is labelled with the text
    ''' of a given quantity, and InputBox3 with the unknown one. Whichever box takes a residual
    ''' voltage gets the μV/mV/V combo instead of a fixed unit label.
    ''' </summary>
    Private Sub RadioChanged()
        ' Old inputs and the previous result belong to a different case, so they are emptied
        ' before the boxes change meaning.
        Smazat()
        'vymazat polozky v ComboBoxu
        InputBox1.JednotkaCombo.Items.Clear()
        InputBox2.JednotkaCombo.Items.Clear()


        If RadioButton1.Checked = True Then

            'InputBox 1
            InputBox1.Popis.Text = RadioButton2.Text
            InputBox1.Jednotka.Visible = False
            With InputBox1.JednotkaCombo
                ' Item order matters: index 0 is μV, 1 is mV and 2 is V. KontrolaInputBox1 and
                ' Vypocet scale by that index, dividing by 1000000, by 1000, or not at all.
                .Items.Add("μV")
                .Items.Add("mV")
                .Items.Add("V")
                .SelectedIndex = 0
                .Visible = True
            End With
            'InputBox 2
            With InputBox2
                .Popis.Text = RadioButton3.Text
                .JednotkaCombo.Visible = False
                .Jednotka.Visible = True
                .Jednotka.Text = "dB"
            End With
            'InputBox 3
            InputBox3.Popis.Text = RadioButton1.Text
            InputBox3.Jednotka.Text = "V"


            ' The stored choice is read by Modul_Load to restore this case the next time the form
            ' opens.
            SaveSetting("Setting\Ostatni_Odstup", "Action", "1")

        ElseIf RadioButton2.Checked = True Then

            'InputBox 1
            With InputBox1
                .Popis.Text = RadioButton1.Text
                .JednotkaCombo.Visible = False
                .Jednotka.Visible = True
                .Jednotka.Text = "V"
            End With
            'InputBox 2
            With InputBox2
                .Popis.Text = RadioButton3.Text
                .JednotkaCombo.Visible = False
                .Jednotka.Visible = True
                .Jednotka.Text = "dB"
            End With
            'InputBox 3
            InputBox3.Popis.Text = RadioButton2.Text
            InputBox3.Jednotka.Text = "μV"


            SaveSetting("Setting\Ostatni_Odstup", "Action", "2")


        Else


            ' inputBox 1
            With InputBox1
                .Popis.Text = RadioButton1.Text
                .JednotkaCombo.Visible = False
                .Jednotka.Visible = True
                .Jednotka.Text = "V"
            End With
            'InputBox 2
            InputBox2.Popis.Text = RadioButton2.Text
            InputBox2.Jednotka.Visible = False
            ' Same μV/mV/V order as for InputBox1, here relied on by KontrolaInputBox2 and by the
            ' RadioButton3 branch of Vypocet.
            With InputBox2.JednotkaCombo
                .Items.Add("μV")
                .Items.Add("mV")
                .Items.Add("V")
                .SelectedIndex = 0
                .Visible = True
            End With
            'InputBox 3
            InputBox3.Popis.Text = RadioButton3.Text
            InputBox3.Jednotka.Text = "dB"

            SaveSetting("Setting\Ostatni_Odstup", "Action", "3")

        End If

    End Sub

    ''' <summary>
    ''' Returns False and fills StrError when the text is out of range or not a number. Empty text
    ''' counts as valid. In the RadioButton1 case the value is a residual voltage scaled to volts by
    ''' the combo: 500 with mV gives 0.5 V and is accepted, while 0.5 with μV gives 0.0000005 V,
    ''' below 1 μV, and is rejected. Otherwise the value is a maximum voltage in volts and must lie
    ''' between 1 and 999.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean

        Dim Lang As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        If RadioButton1.Checked = True Then

            'jednotky
            Try
                If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                    ' RN is a String, so the scaled Double is stored back as text and converted
                    ' again by the comparison below. A non-numeric entry throws in CDbl or in that
                    ' comparison and lands in the Catch.
                    RN = CDbl(InputBox1.TextBox.Text) / 1000000
                ElseIf InputBox1.JednotkaCombo.SelectedIndex = 1 Then
                    RN = CDbl(InputBox1.TextBox.Text) / 1000
                End If


                ' With index 2 (V), RN was left as typed, so the same 1 μV to 999 V limits apply
                ' to the raw value.
                If RN < 0.000001 Or RN > 999 Then
                    StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μV; 999 V"
                    Return False
                End If
            Catch
                StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μV; 999 V"
                Return False
            End Try

        Else

            'jednotky

            Try
                ' Comparing the String RN with numbers converts it; text that cannot be converted
                ' raises an exception caught below.
                If RN < 1 Or RN > 999 Then
                    StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max") & ": 1 V; 999 V"
                    Return False
                End If
            Catch
                StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max") & ": 1 V; 999 V"
                Return False
            End Try
        End If

        Return True

    End Function

    ''' <summary>
    ''' Runs when focus leaves InputBox1. A failing check stores the message in the box's
    ''' ErrorProvider and moves focus back, but the event is not cancelled. A passing check clears
    ''' the mark, which is what lets Vypocet proceed.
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
    ''' Same structure as KontrolaInputBox1, for the second box. Unless RadioButton3 is checked, the
    ''' box holds a decibel value limited to 0 to 130 dB. In the RadioButton3 case it holds a
    ''' residual voltage scaled by the combo and limited to 1 μV to 999 V; for example, 2 with mV
    ''' gives 0.002 V and is accepted.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean

        Dim Lang As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        If RadioButton3.Checked = False Then

            'jednotky
            Try
                If RN < 0 Or RN > 130 Then
                    StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max)") & ": 0 dB; 130 dB"
                    Return False
                End If
            Catch
                StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max)") & ": 0 dB; 130 dB"
                Return False
            End Try

        Else

            'jednotky
            Try
                If InputBox2.JednotkaCombo.SelectedIndex = 0 Then
                    RN = CDbl(InputBox2.TextBox.Text) / 1000000

                ElseIf InputBox2.JednotkaCombo.SelectedIndex = 1 Then
                    RN = CDbl(InputBox2.TextBox.Text) / 1000
                End If

                If RN < 0.000001 Or RN > 999 Then
                    StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μV; 999 V"
                    Return False
                End If
            Catch
                StrError = Translate(Lang & "Info01", "Povolená hodnota (Min;Max)") & ": 1 μV; 999 V"
                Return False
            End Try
        End If

        Return True

    End Function

    ''' <summary>
    ''' Same pattern as InputBox1_Validating: the ErrorProvider text set here is the flag Vypocet
    ''' checks before calculating.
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
    ''' Empties both inputs and the result. Emptied boxes pass the Kontrola checks, so a later
    ''' validation of them clears any ErrorProvider mark.
    ''' </summary>
    Public Sub Smazat()

        InputBox1.Focus()

        InputBox1.TextBox.Text = String.Empty
        InputBox2.TextBox.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty

        Panel2.Focus()
        InputBox1.Focus()

    End Sub

    ''' <summary>
    ''' Calculates the unknown quantity for the checked radio button. The dB value d maps to the
    ''' voltage ratio 10^(d/20), held in NV(0), and NV(1) holds the result. Nothing is calculated
    ''' while an input has a validation error (a message is shown) or is empty (silent exit).
    ''' Conversion or arithmetic failures go to StandardChyba.
    ''' </summary>
    Public Sub Vypocet()

        Dim Lang As String = Language & "/Global/"
        Dim Langl As String = Language & "/Ostatni_Odstup/"

        If TabControl1.SelectedTab.Name = "TabPage1" Then

            'kontrola vyplneni vsech hodnot
            If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or _
               InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Then
                MessageBox.Show(Translate(Lang & "Info02", "Oprav všechny chyby") & ".", _
                   Translate(Lang & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Then
                Exit Sub
            End If

            ' hodnota(0-in napeti; 1-zes. napeti)
            Dim NV(1) As Double

            Dim Hodn As Double
            Dim JedR As Byte
            Dim JedH As Byte

            Try
                If RadioButton1.Checked = True Then

                    ' The residual voltage is converted to volts by combo index, matching the unit
                    ' order added in RadioChanged.
                    Select Case InputBox1.JednotkaCombo.SelectedIndex
                        Case 0
                            Hodn = CDbl(InputBox1.TextBox.Text) / 1000000
                        Case 1
                            Hodn = CDbl(InputBox1.TextBox.Text) / 1000
                        Case 2
                            Hodn = CDbl(InputBox1.TextBox.Text)
                    End Select

                    'vypocet
                    NV(0) = (10 ^ (CDbl(InputBox2.TextBox.Text) / 20))
                    ' Maximum voltage equals residual times ratio. For example, 1 mV with 60 dB
                    ' gives a ratio of 10^3 = 1000 and a result of 1 V.
                    NV(1) = Hodn * NV(0)
                    InputBox3.Vysledek.Text = Format(NV(1), Desetiny)

                ElseIf RadioButton2.Checked = True Then
                    'vypocet
                    NV(0) = (10 ^ (CDbl(InputBox2.TextBox.Text) / 20))
                    ' Residual equals maximum voltage divided by ratio. For example, 10 V with 80
                    ' dB gives a ratio of 10^4 = 10000 and a residual of 0.001 V.
                    NV(1) = CDbl(InputBox1.TextBox.Text) / NV(0)

                    'jednotky
                    JedR = 2
                    JedH = 4

                    Dim JedV As String = String.Empty
                    Dim HodV As Double = NV(1)

                    ' PrevJednotek receives HodV and JedV together with JedR = 2 and JedH = 4.
                    ' Afterwards HodV is shown as the value and JedV is read as a unit code: 2
                    ' gives μV, 3 gives mV, and anything else gives V.
                    PrevJednotek(HodV, JedV, JedR, JedH)

                    InputBox3.Vysledek.Text = Format(HodV, Desetiny)

                    With InputBox3.Jednotka
                        If CDbl(JedV) = 2 Then
                            .Text = "μV"
                        ElseIf CDbl(JedV) = 3 Then
                            .Text = "mV"
                        Else
                            .Text = "V"
                        End If
                    End With

                ElseIf RadioButton3.Checked = True Then

                    Select Case InputBox2.JednotkaCombo.SelectedIndex

                        Case 0
                            Hodn = CDbl(InputBox2.TextBox.Text) / 1000000
                        Case 1
                            Hodn = CDbl(InputBox2.TextBox.Text) / 1000
                        Case 2
                            Hodn = CDbl(InputBox2.TextBox.Text)
                    End Select

                    'kontrola zbytkoveho napeti
                    If Hodn > CDbl(InputBox1.TextBox.Text) Then
                        ' A residual larger than the maximum voltage would give a ratio below 1
                        ' and a negative dB value, so the calculation stops with a warning and
                        ' focus returns to InputBox1.
                        MessageBox.Show(Translate(Langl & "Err01", "Zbytkové napětí na výstupu zesilovače je větší než maximální výstupní napětí zesilovače") & ".",
                          Translate(Lang & "Err01", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        InputBox1.Focus()
                        Exit Sub
                    End If

                    'vypocet
                    NV(0) = CDbl(InputBox1.TextBox.Text) / Hodn
                    ' Math.Log(x) / Math.Log(10) is the base-10 logarithm. For example, 10 V over
                    ' 1 mV gives NV(0) = 10000 and 20 × 4 = 80 dB.
                    NV(1) = 20 * Math.Log(NV(0)) / Math.Log(10)
                    InputBox3.Vysledek.Text = Format(NV(1), Desetiny)

                End If


            Catch ex As Exception
                StandardChyba()
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Shows PrintDocument1 in a maximized, anti-aliased preview; the dialog is disposed in Finally
    ''' even when showing it fails.
    ''' </summary>
    Public Sub TiskNahled()

        Dim MyPrewiev As New PrintPreviewDialog

        Try

            MyPrewiev.UseAntiAlias = True
            MyPrewiev.Document = PrintDocument1
            MyPrewiev.WindowState = FormWindowState.Maximized

            MyPrewiev.ShowDialog()

        Catch
            StandardChyba()
        Finally
            MyPrewiev.Dispose()


        End Try

    End Sub

    ''' <summary>
    ''' Prints straight to the document's current printer without a dialog.
    ''' </summary>
    Public Sub Tisk()

        Try


            PrintDocument1.Print()

        Catch
            StandardChyba()
        End Try


    End Sub

    ''' <summary>
    ''' Lets the user choose the printer and page settings first. Only on OK is the orientation
    ''' copied into tLandscape and the document printed.
    ''' </summary>
    Public Sub TiskMenu()

        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim dr As Windows.Forms.DialogResult
            dr = PrintDialog1.ShowDialog()
            If dr = DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If

        Catch
            StandardChyba()
        End Try


    End Sub

    ''' <summary>
    ''' Loads translated captions, then resizes the layout to fit them.
    ''' </summary>
    Private Sub NahrajList()

        Dim LangM As String = Language & "/Ostatni_Odstup/"
        Dim Lang As String = Language & "/Global/"

        TabPage1.Text = Translate(Lang & "Node049", "Odstup cizích napětí")
        ' RadioButton3 je vychozi; rozdeleno na moznosti

        RadioButton1.Text = Translate(LangM & "Radio01", "Maximální výstupní napětí zesilovače")
        RadioButton2.Text = Translate(LangM & "Radio02", "Zbytkové napětí na výstupu zesilovače")
        RadioButton3.Text = Translate(Lang & "Node049", "Odstup cizích napětí")

        GroupBox1.Text = Translate(Lang & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate(Lang & "Group03", "Zadání")
        GroupBox3.Text = Translate(Lang & "Group04", "Výsledek")

        ' The group boxes are stacked top to bottom. Each one's height is its last child's bottom
        ' plus 10, and the next one starts 5 below it. Panel2 is then sized to enclose all three.
        GroupBox1.Height = RadioButton3.Top + RadioButton3.Height + 10
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox2.Top + InputBox2.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox3.Top + InputBox3.Height + 10
        Panel2.Width = InputBox1.Left + InputBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5


    End Sub

    ''' <summary>
    ''' Captions are loaded through NahrajList before a radio button is checked, so RadioChanged
    ''' copies translated radio texts into the box labels. InputBox3 shows Vysledek instead of its
    ''' TextBox because it only displays the result. A stored Action of 1 or 2 picks that case; any
    ''' other or missing value falls back to RadioButton3.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'ikona modulu
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(53)
        'prirazeni defaultni klavesy akceptovani
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls
        'nahrani jazyka
        NahrajList()
        'prirazeni viditelnosti komponent
        With InputBox1
            .Popis.Visible = True
            .TextBox.Visible = True
        End With

        With InputBox2
            .Popis.Visible = True
            .TextBox.Visible = True
        End With

        With InputBox3
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With

        If ReadSetting("Setting\Ostatni_Odstup", "Action") = "1" Then
            RadioButton1.Checked = True
        ElseIf ReadSetting("Setting\Ostatni_Odstup", "Action") = "2" Then
            RadioButton2.Checked = True
        Else
            RadioButton3.Checked = True
        End If

    End Sub

#Region "Print"

    ''' <summary>
    ''' Printable area computed in BeginPrint, with the margins removed.
    ''' </summary>
    Dim pageWidth As Integer
    Dim pageHeight As Integer
    ''' <summary>
    ''' Orientation as last chosen in TiskMenu.
    ''' </summary>
    Dim tLandscape As Boolean = True
    Dim MaxColums As Integer

    ''' <summary>
    ''' Prepares each print job: applies the tLeft, tTop, tRight and tbottom margins, derives the
    ''' printable size and the two text columns, and resets the page counter.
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

        ' PaperSize gives portrait dimensions, so in landscape the width and height are swapped
        ' before the margins are subtracted.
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

        Static f As Integer
        Dim r As Rectangle = e.MarginBounds
        f += 1

        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' Ikona modulu, General ikona + Nazev modulu
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, r.Left + ModulIcon.Width + 5, _
                              r.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))
        ' The icon is drawn at the margin corner at its on-screen size, which is why the title
        ' above starts ModulIcon.Width + 5 to the right and is centered on the icon's height.
        Dim loRect As New Rectangle(r.Left, r.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, loRect)
        ' cara
        Dim myPen As New Pen(Drawing.Color.Black, 3)
        e.Graphics.DrawLine(myPen, r.Left, r.Top + ModulIcon.Height + 5, r.Width + r.Left, r.Top + ModulIcon.Height + 5)
        myPen.Dispose()

        ' The body starts 30 units below the icon, leaving room under the rule drawn 5 units below
        ' it.
        Y = r.Top + ModulIcon.Height + 30


        If TabControl1.SelectedTab.Name = "TabPage1" Then

            'Zadani
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            '1
            If RadioButton1.Checked = True Then
                ' The unit comes from the combo only when that box shows one. RadioChanged sets
                ' this up for InputBox1 in the RadioButton1 case and for InputBox2 in the
                ' RadioButton3 case.
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & _
                                     InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Else
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & _
                                     InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If
            Y += itemFont.Height
            If RadioButton3.Checked = True Then
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & _
                                     InputBox2.JednotkaCombo.Text, itemFont, Brushes.Black, X2, Y)
            Else
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & _
                                     InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If
            Y += itemFont.Height + 20

            'Vysledek

            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10

            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & _
                                     InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        End If


        ' cara
        myPen = New Pen(Drawing.Color.Black, 1)
        ' The footer rule sits 28 units above the bottom margin, and the footer text is drawn 22
        ' units above it.
        e.Graphics.DrawLine(myPen, r.Left, r.Top + r.Height - 28, r.Width + r.Left, r.Top + r.Height - 28)
        myPen.Dispose()

        Dim tSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, r.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, r.Left, r.Top + r.Height - 22)

        tSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, r.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, r.Width + r.Left - tSize.Width, r.Top + r.Height - 22)

        itm += 1
        ' Everything fits on one page, so no further PrintPage calls are requested.
        e.HasMorePages = False

    End Sub

#End Region

    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked. The guard makes RadioChanged run once
    ''' per switch, for the newly checked button.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then RadioChanged()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then RadioChanged()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then RadioChanged()
    End Sub
End Class
