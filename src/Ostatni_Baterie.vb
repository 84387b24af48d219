' Works out the charging and discharging figures of NiCd and NiMH batteries on a two-tab form,
' then shows and prints them. On each tab, radio buttons pick the unknown quantity. RadioChanged
' and RadioSet relabel the two input rows and the result row to match. The Kontrola functions
' check the typed values on Validating and leave messages in each box's ErrorProvider, which
' Vypocet reads before computing the result and the capacity multiple. The chosen tab and radio
' options are saved with SaveSetting and restored in Modul_Load. BeginPrint sets the margins and
' the X1/X2 columns that PrintPage uses to draw one page for the visible tab.
Option Explicit On 

Public Class Ostatni_Baterie
    ''' <summary>
    ''' Printable width and height in hundredths of an inch: paper size minus margins, computed in
    ''' PrintDocument1_BeginPrint and swapped for landscape.
    ''' </summary>
    Private pageWidth As Integer
    Private pageHeight As Integer
    ''' <summary>
    ''' Starts True and is overwritten from the page settings only when the user confirms the print
    ''' dialog in TiskMenu.
    ''' </summary>
    Private tLandscape As Boolean = True
    Private MaxColums As Integer
    Private X As Integer
    Private X0 As Integer
    Private X01 As Integer
    Private X02 As Integer
    ''' <summary>
    ''' X1 is the left margin, where section headers are drawn; X2 is X1 + 30, where the indented
    ''' value lines go. Both are set in PrintDocument1_BeginPrint, so PrintPage relies on that event
    ''' running first.
    ''' </summary>
    Private X1 As Integer
    Private X11 As Integer
    Private X2 As Integer
    Private W0 As Integer
    Private W1 As Integer
    Private W2 As Integer
    ''' <summary>
    ''' Running vertical pen position in PrintPage, restarted on each page at 30 units below the
    ''' module icon.
    ''' </summary>
    Private Y As Integer
    Private tableFont As Font = New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As Font = New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Private itemFont As Font = New Font("Arial", 10)
    Private Korekce As Byte = 10
    ''' <summary>
    ''' Page counter: reset to 0 in BeginPrint and increased once per printed page.
    ''' </summary>
    Private itm As Integer

#Region " Metody "
    ''' <summary>
    ''' Runs when a radio button becomes checked. It clears the visible tab first, so a result never
    ''' sits beside labels for a different unknown. It relabels only the rows of the selected tab
    ''' and saves that tab's choice as "1", "2" or "3" under "Action" or "Action2". Modul_Load reads
    ''' the same keys.
    ''' </summary>
    Private Sub RadioChanged()
        Smazat()
        ' The tab is chosen from the selected tab, not from the radio button that fired. A change
        ' on the hidden tab therefore relabels and saves the visible one; RadioSet covers both
        ' tabs.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' The unknown's label goes to the read-only third row. The two inputs take the labels
            ' of the other two radio buttons, in a fixed order, with their units.
            If RadioButton1.Checked = True Then
                InputBox1.Popis.Text = Me.RadioButton2.Text
                InputBox1.Jednotka.Text = "h"
                InputBox2.Popis.Text = Me.RadioButton3.Text
                InputBox2.Jednotka.Text = "mAh"
                InputBox3.Popis.Text = Me.RadioButton1.Text
                InputBox3.Jednotka.Text = "mA"
                SaveSetting("Setting\Ostatni_Baterie", "Action", "1")
            ElseIf RadioButton2.Checked = True Then
                InputBox1.Popis.Text = Me.RadioButton1.Text
                InputBox1.Jednotka.Text = "mA"
                InputBox2.Popis.Text = Me.RadioButton3.Text
                InputBox2.Jednotka.Text = "mAh"
                InputBox3.Popis.Text = Me.RadioButton2.Text
                InputBox3.Jednotka.Text = "h"
                SaveSetting("Setting\Ostatni_Baterie", "Action", "2")
            Else
                InputBox1.Popis.Text = Me.RadioButton1.Text
                InputBox1.Jednotka.Text = "mA"
                InputBox2.Popis.Text = Me.RadioButton2.Text
                InputBox2.Jednotka.Text = "h"
                InputBox3.Popis.Text = Me.RadioButton3.Text
                InputBox3.Jednotka.Text = "mAh"
                SaveSetting("Setting\Ostatni_Baterie", "Action", "3")
            End If
        Else
            If RadioButton101.Checked = True Then
                InputBox101.Popis.Text = Me.RadioButton102.Text
                InputBox101.Jednotka.Text = "mA"
                InputBox102.Popis.Text = Me.RadioButton103.Text
                InputBox102.Jednotka.Text = "min"
                InputBox103.Popis.Text = Me.RadioButton101.Text
                InputBox103.Jednotka.Text = "mAh"
                SaveSetting("Setting\Ostatni_Baterie", "Action2", "1")
            ElseIf RadioButton102.Checked = True Then
                InputBox101.Popis.Text = Me.RadioButton101.Text
                InputBox101.Jednotka.Text = "mAh"
                InputBox102.Popis.Text = Me.RadioButton103.Text
                InputBox102.Jednotka.Text = "min"
                InputBox103.Popis.Text = Me.RadioButton102.Text
                InputBox103.Jednotka.Text = "mA"
                SaveSetting("Setting\Ostatni_Baterie", "Action2", "2")
            Else
                InputBox101.Popis.Text = Me.RadioButton101.Text
                InputBox101.Jednotka.Text = "mAh"
                InputBox102.Popis.Text = Me.RadioButton102.Text
                InputBox102.Jednotka.Text = "mA"
                InputBox103.Popis.Text = Me.RadioButton103.Text
                InputBox103.Jednotka.Text = "min"
                SaveSetting("Setting\Ostatni_Baterie", "Action2", "3")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same label and unit mapping as RadioChanged, applied to both tabs at once, with no clearing
    ''' and no saving. Modul_Load calls it last so both tabs match the restored radio buttons.
    ''' </summary>
    Private Sub RadioSet()
        If RadioButton1.Checked = True Then
            InputBox1.Popis.Text = Me.RadioButton2.Text
            InputBox1.Jednotka.Text = "h"
            InputBox2.Popis.Text = Me.RadioButton3.Text
            InputBox2.Jednotka.Text = "mAh"
            InputBox3.Popis.Text = Me.RadioButton1.Text
            InputBox3.Jednotka.Text = "mA"
        ElseIf RadioButton2.Checked = True Then
            InputBox1.Popis.Text = Me.RadioButton1.Text
            InputBox1.Jednotka.Text = "mA"
            InputBox2.Popis.Text = Me.RadioButton3.Text
            InputBox2.Jednotka.Text = "mAh"
            InputBox3.Popis.Text = Me.RadioButton2.Text
            InputBox3.Jednotka.Text = "h"
        Else
            InputBox1.Popis.Text = Me.RadioButton1.Text
            InputBox1.Jednotka.Text = "mA"
            InputBox2.Popis.Text = Me.RadioButton2.Text
            InputBox2.Jednotka.Text = "h"
            InputBox3.Popis.Text = Me.RadioButton3.Text
            InputBox3.Jednotka.Text = "mAh"
        End If
        If RadioButton101.Checked = True Then
            InputBox101.Popis.Text = Me.RadioButton102.Text
            InputBox101.Jednotka.Text = "mA"
            InputBox102.Popis.Text = Me.RadioButton103.Text
            InputBox102.Jednotka.Text = "min"
            InputBox103.Popis.Text = Me.RadioButton101.Text
            InputBox103.Jednotka.Text = "mAh"
        ElseIf RadioButton102.Checked = True Then
            InputBox101.Popis.Text = Me.RadioButton101.Text
            InputBox101.Jednotka.Text = "mAh"
            InputBox102.Popis.Text = Me.RadioButton103.Text
            InputBox102.Jednotka.Text = "min"
            InputBox103.Popis.Text = Me.RadioButton102.Text
            InputBox103.Jednotka.Text = "mA"
        Else
            InputBox101.Popis.Text = Me.RadioButton101.Text
            InputBox101.Jednotka.Text = "mAh"
            InputBox102.Popis.Text = Me.RadioButton102.Text
            InputBox102.Jednotka.Text = "mA"
            InputBox103.Popis.Text = Me.RadioButton103.Text
            InputBox103.Jednotka.Text = "min"
        End If
    End Sub

#Region " Kontrola "
    ''' <summary>
    ''' Checks the first input of the charging tab. Its meaning depends on the unknown: with
    ''' RadioButton1 checked it is the time in hours (0.1 to 99), otherwise the current in mA (1 to
    ''' 9999). Returns False and fills StrError when out of range. StrError is left untouched on
    ''' success.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, _
                                        ByRef StrError As String) As Boolean

        Dim R As String = Language & "/Global/"

        ' An empty box passes here. Vypocet exits quietly when an input is empty, so no error
        ' marker is needed.
        If RN.Length = 0 Then Return True

        If RadioButton1.Checked = True Then
            Try
                ' CDbl parses with the current culture. Text that cannot convert throws and falls
                ' to the Catch, which gives the same range message as an out-of-range number.
                If CDbl(RN) < 0.1 Or CDbl(RN) > 99 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 h; 99 h"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 h; 99 h"
                Return False
            End Try
        Else
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 9999 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 9999 mA"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 9999 mA"
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Puts the message on the box's ErrorProvider and refocuses it on failure, or clears the
    ''' marker on success. Vypocet refuses to compute while any marker holds text.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim Message As String
        If KontrolaInputBox1(InputBox1.TextBox.Text, Message) = False Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Message)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Second charging input: capacity in mAh (1 to 9999) unless RadioButton3 makes capacity the
    ''' unknown, in which case the box holds the time in hours (0.1 to 99).
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, _
                                            ByRef StrError As String) As Boolean

        Dim R As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        If RadioButton3.Checked = False Then
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 9999 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mAh; 9999 mAh"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mAh; 9999 mAh"
                Return False
            End Try
        Else
            Try
                If CDbl(RN) < 0.1 Or CDbl(RN) > 99 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 h; 99 h"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 0,1 h; 99 h"
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim Message As String
        If KontrolaInputBox2(InputBox2.TextBox.Text, Message) = False Then
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Message)
            InputBox2.TextBox.Focus()
        Else
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' First discharging input: current in mA (1 to 99999) when RadioButton101 makes capacity the
    ''' unknown, otherwise capacity in mAh (1 to 9999).
    ''' </summary>
    Private Function KontrolaInputBox101(ByVal RN As String, _
                                        ByRef StrError As String) As Boolean

        Dim R As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        If RadioButton101.Checked = True Then
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 99999 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99999 mA"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99999 mA"
                Return False
            End Try
        Else
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 9999 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mAh; 9999 mAh"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mAh; 9999 mAh"
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim Message As String
        If KontrolaInputBox101(InputBox101.TextBox.Text, Message) = False Then
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Message)
            InputBox101.TextBox.Focus()
        Else
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Second discharging input: time in minutes (1 to 9999) unless RadioButton103 makes life the
    ''' unknown, in which case it holds the current in mA (1 to 99999).
    ''' </summary>
    Private Function KontrolaInputBox102(ByVal RN As String, _
                                            ByRef StrError As String) As Boolean

        Dim R As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        If RadioButton103.Checked = False Then
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 9999 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 min; 9999 min"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 min; 9999 min"
                Return False
            End Try
        Else
            Try
                If CDbl(RN) < 1 Or CDbl(RN) > 99999 Then
                    StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99999 mA"
                    Return False
                End If
            Catch
                StrError = Translate(R & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99999 mA"
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub InputBox102_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating
        Dim Message As String
        If KontrolaInputBox102(InputBox102.TextBox.Text, Message) = False Then
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Message)
            InputBox102.TextBox.Focus()
        Else
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Nothing)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Empties both inputs and both results of the visible tab only. The other tab keeps its
    ''' values.
    ''' </summary>
    Public Sub Smazat()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            InputBox1.Focus()
            InputBox1.TextBox.Text = String.Empty
            InputBox2.TextBox.Text = String.Empty
            InputBox3.Vysledek.Text = String.Empty
            InputBox4.Vysledek.Text = String.Empty
            Panel2.Focus()
            InputBox1.Focus()
        Else
            InputBox101.Focus()
            InputBox101.TextBox.Text = String.Empty
            InputBox102.TextBox.Text = String.Empty
            InputBox103.Vysledek.Text = String.Empty
            InputBox104.Vysledek.Text = String.Empty
            Panel102.Focus()
            InputBox101.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Computes the unknown and the capacity multiple (current divided by capacity, shown with unit
    ''' "C") for the visible tab. Refuses while any input has a validation error, and exits silently
    ''' when an input is empty. Conversion and other exceptions go to StandardChyba.
    ''' </summary>
    Public Sub Vypocet()
        Dim R As String = Language & "/Global/"
        Dim StdTime As Byte
        If TabControl1.SelectedTab.Name = "TabPage1" Then

            ' Reads the messages left by the Validating handlers. A non-empty message means an
            ' input is still out of range.
            If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or _
               InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Then

                MessageBox.Show(Translate(R & "Info02", "Oprav všechny chyby") & ".", _
                                Translate(R & "Err", "Chyba"), _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                Exit Sub
            End If

            If InputBox1.TextBox.Text = String.Empty Or _
               InputBox2.TextBox.Text = String.Empty Then Exit Sub
            ' Index 0 holds the unknown quantity and index 1 the capacity multiple.
            Dim I1(1), IU As Double
            Try
                ' StdTime is the charge-time factor used in every charging formula. A missing or
                ' non-numeric setting, or one above 255, fails CByte and gives 15.
                StdTime = CByte(ReadSetting("Setting\Ostatni_Baterie", "StdTime"))
            Catch
                StdTime = 15
            Finally
                ' Finally also runs after a successful read, so a stored 0 is replaced by 15 as
                ' well. This keeps the divisor in the third formula from being zero.
                If StdTime = 0 Then StdTime = 15
            End Try

            Try
                If RadioButton1.Checked = True Then
                    ' Current = StdTime × (capacity / 10) / time. Example with StdTime 15: 1000
                    ' mAh over 15 h gives 15 × 100 / 15 = 100 mA, and a multiple of 100 / 1000 =
                    ' 0.1 C.
                    I1(0) = StdTime * (CDbl(InputBox2.TextBox.Text) / 10) / CDbl(InputBox1.TextBox.Text)
                    I1(1) = I1(0) / CDbl(InputBox2.TextBox.Text)
                    Dim Jednotková_soustava As String = "m"
                    IU = I1(0)
                    ' PrevJednotek receives the current and the unit string. The string left after
                    ' the call picks the unit label below.
                    PrevJednotek(IU, Jednotková_soustava, 3, 4)
                    InputBox3.Vysledek.Text = Format(IU, Desetiny)
                    ' A unit string equal to 3 keeps "mA"; any other number switches the label to
                    ' "A". A string that is not numeric throws and ends in StandardChyba.
                    If CDbl(Jednotková_soustava) = 3 Then _
                        InputBox3.Jednotka.Text = "mA" Else _
                          InputBox3.Jednotka.Text = "A"
                    InputBox3.Vysledek.Text = Format(IU, Desetiny)
                    InputBox4.Vysledek.Text = Format(I1(1), Desetiny)
                ElseIf RadioButton2.Checked = True Then
                    ' Time = StdTime × (capacity / 10) / current. Example: 15 × (1000 / 10) / 100
                    ' mA = 15 h, and the multiple is 100 / 1000 = 0.1 C.
                    I1(0) = StdTime * (CDbl(InputBox2.TextBox.Text) / 10) / CDbl(InputBox1.TextBox.Text)
                    I1(1) = CDbl(InputBox1.TextBox.Text) / CDbl(InputBox2.TextBox.Text)
                    InputBox3.Vysledek.Text = Format(I1(0), Desetiny)
                    InputBox4.Vysledek.Text = Format(I1(1), Desetiny)
                Else
                    ' Capacity = current × time / StdTime × 10. Example: 100 mA × 15 h / 15 × 10 =
                    ' 1000 mAh, and the multiple is 100 / 1000 = 0.1 C.
                    I1(0) = CDbl(InputBox1.TextBox.Text) * CDbl(InputBox2.TextBox.Text) / StdTime * 10
                    I1(1) = CDbl(InputBox1.TextBox.Text) / I1(0)
                    InputBox3.Vysledek.Text = Format(I1(0), Desetiny)
                    InputBox4.Vysledek.Text = Format(I1(1), Desetiny)
                End If
            Catch ex As Exception
                StandardChyba()
            End Try
        Else
            'vybíjení
            '===================================================================================================
            If InputBox101.ErrorProvider.GetError(InputBox101.TextBox) <> "" Or _
               InputBox102.ErrorProvider.GetError(InputBox102.TextBox) <> "" Then

                MessageBox.Show(Translate(R & "Info02", "Oprav všechny chyby") & ".", _
                                Translate(R & "Err", "Chyba"), _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                Exit Sub
            End If

            If InputBox101.TextBox.Text = String.Empty Or _
               InputBox102.TextBox.Text = String.Empty Then Exit Sub
            Dim I2(1), IU2 As Double

            Try
                ' Capacity = current / 60 × minutes. Example: 500 mA for 120 min gives 500 / 60 ×
                ' 120 = 1000 mAh, and the multiple is 500 / 1000 = 0.5 C.
                If RadioButton101.Checked = True Then
                    '=IB1 * IB2 /60
                    I2(0) = CDbl(InputBox101.TextBox.Text) / 60 * CDbl(InputBox102.TextBox.Text)
                    I2(1) = CDbl(InputBox101.TextBox.Text) / I2(0)

                    InputBox103.Vysledek.Text = Format(I2(0), Desetiny)
                    InputBox104.Vysledek.Text = Format(I2(1), Desetiny)
                ElseIf RadioButton102.Checked = True Then
                    ' Current = capacity / (minutes / 60). Example: 1000 mAh over 120 min gives
                    ' 1000 / 2 = 500 mA, and the multiple is 500 / 1000 = 0.5 C.
                    I2(0) = CDbl(InputBox101.TextBox.Text) / (CDbl(InputBox102.TextBox.Text) / 60)
                    I2(1) = I2(0) / CDbl(InputBox101.TextBox.Text)
                    Dim Jednotková_soustava As String = "m"
                    IU2 = I2(0)
                    PrevJednotek(IU2, Jednotková_soustava, 3, 4)
                    InputBox103.Vysledek.Text = Format(IU2, Desetiny)
                    If CDbl(Jednotková_soustava) = 3 Then _
                        InputBox103.Jednotka.Text = "mA" Else _
                          InputBox103.Jednotka.Text = "A"
                    InputBox103.Vysledek.Text = Format(IU2, Desetiny)
                    InputBox104.Vysledek.Text = Format(I2(1), Desetiny)
                Else
                    ' Life in minutes = capacity / current × 60. Example: 1000 mAh / 500 mA × 60 =
                    ' 120 min. The multiple is current / capacity = 0.5 C.
                    I2(0) = CDbl(InputBox101.TextBox.Text) / CDbl(InputBox102.TextBox.Text) * 60
                    I2(1) = CDbl(InputBox102.TextBox.Text) / CDbl(InputBox101.TextBox.Text)
                    InputBox103.Vysledek.Text = Format(I2(0), Desetiny)
                    InputBox104.Vysledek.Text = Format(I2(1), Desetiny)
                End If
            Catch ex As Exception
                StandardChyba()
            End Try
        End If
    End Sub

#Region " Tisk "

    ''' <summary>
    ''' Shows a maximized, anti-aliased preview of PrintDocument1. The dialog is created on each
    ''' call and disposed in Finally, whether it closes normally or fails.
    ''' </summary>
    Public Sub TiskNahled()
        ' Creates a print preview dialog
        Dim Dialog As PrintPreviewDialog = New PrintPreviewDialog

        Try
            ' Allows anti-aliasing
            Dialog.UseAntiAlias = True

            ' Tell it what to preview 
            Dialog.Document = PrintDocument1

            ' Make sure it is fully visible
            Dialog.WindowState = FormWindowState.Maximized

            ' This statement will show the dialog to the user
            Dialog.ShowDialog()
        Catch
            StandardChyba()
        Finally
            Dialog.Dispose()
        End Try
    End Sub

    Public Sub Tisk()
        Try
            ' Prints straight to the default printer with the current page settings, with no
            ' dialog.
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a printer and settings first. Printing only happens when the dialog
    ''' returns OK; Cancel prints nothing.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim TestPrinteSetting As DialogResult = PrintDialog1.ShowDialog()
            If TestPrinteSetting = Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Loads the translated texts for both tabs, then sizes the group boxes and panels from their
    ''' contents. The sizing runs after the texts are set.
    ''' </summary>
    Private Sub NahrajList()
        Dim P As String = Language & "/Ostatni_Baterie/"
        Dim R As String = Language & "/Global/"
        Me.TabPage1.Text = Translate(P & "TabPage01", "Nabíjení NiCd a NiMH baterií")
        Me.RadioButton1.Text = Translate(P & "Radio01", "Nabíjecí proud")
        Me.RadioButton2.Text = Translate(P & "Radio02", "Nabíjecí čas")
        Me.RadioButton3.Text = Translate(P & "Radio03", "Kapacita baterie")
        Me.GroupBox1.Text = Translate(R & "Group02", "Neznámá hodnota")
        Me.GroupBox2.Text = Translate(R & "Group03", "Zadání")
        Me.GroupBox3.Text = Translate(R & "Group04", "Výsledek")
        Me.InputBox4.Popis.Text = Translate(P & "Item04", "Násobek kapacity")

        Me.TabPage2.Text = Translate(P & "TabPage02", "Vybíjení NiCd a NiMH baterií")
        ' Reuses the "Radio03" key of the charging tab, so both capacity options share one
        ' translation.
        Me.RadioButton101.Text = Translate(P & "Radio03", "Kapacita baterie")
        Me.RadioButton102.Text = Translate(P & "Radio102", "Vybíjecí proud")
        Me.RadioButton103.Text = Translate(P & "Radio103", "Životnost baterie")
        Me.GroupBox101.Text = Translate(R & "Group02", "Neznámá hodnota")
        Me.GroupBox102.Text = Translate(R & "Group03", "Zadání")
        Me.GroupBox103.Text = Translate(R & "Group04", "Výsledek")
        Me.InputBox104.Popis.Text = Translate(P & "Item04", "Násobek kapacity")

        '- První tabulka
        Me.GroupBox1.Height = Me.RadioButton3.Top + Me.RadioButton3.Height + 10
        ' Each group box is stacked 5 units below the previous one. Its height reaches the bottom
        ' of its last child plus 10, so the layout follows the designer positions of those
        ' children.
        Me.GroupBox2.Top = Me.GroupBox1.Top + Me.GroupBox1.Height + 5
        Me.GroupBox2.Height = Me.InputBox2.Top + Me.InputBox2.Height + 10
        Me.GroupBox3.Top = Me.GroupBox2.Top + Me.GroupBox2.Height + 5
        Me.GroupBox3.Height = InputBox4.Top + InputBox4.Height + 10
        ' Panel width reaches 30 units past the right edge of the first input box, and its height
        ' covers the last group box plus 5.
        Me.Panel2.Width = Me.InputBox1.Left + Me.InputBox1.Width + 30
        Me.Panel2.Height = Me.GroupBox3.Top + Me.GroupBox3.Height + 5

        '- Druhá tabulka
        Me.GroupBox101.Height = Me.RadioButton103.Top + Me.RadioButton103.Height + 10
        Me.GroupBox102.Top = Me.GroupBox101.Top + Me.GroupBox101.Height + 5
        Me.GroupBox102.Height = Me.InputBox102.Top + Me.InputBox102.Height + 10
        Me.GroupBox103.Top = Me.GroupBox102.Top + Me.GroupBox102.Height + 5
        Me.GroupBox103.Height = InputBox104.Top + InputBox104.Height + 10
        Me.Panel102.Width = Me.InputBox101.Left + Me.InputBox101.Width + 30
        Me.Panel102.Height = Me.GroupBox103.Top + Me.GroupBox103.Height + 5
    End Sub

    ''' <summary>
    ''' Sets up the form: icon and default buttons from the MDI parent, translated texts, and which
    ''' parts of each input row show. Inputs show a text box; result rows show a read-only result
    ''' field. It then restores the saved tab and radio choices and applies the labels.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(51)

        ' Enter and Esc trigger the parent window's calculate and close buttons.
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        Me.NahrajList()

        With InputBox1
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = True
        End With

        With InputBox2
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = True
        End With

        ' Result rows hide the text box and show Vysledek. Rows 4 and 104 get the fixed unit "C"
        ' for the capacity multiple.
        With InputBox3
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With

        With InputBox4
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .Jednotka.Visible = True
            .Jednotka.Text = "C"
        End With

        '=======================================================
        With InputBox101
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = True
        End With

        With InputBox102
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = True
        End With

        With InputBox103
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .Jednotka.Visible = True
        End With

        With InputBox104
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .Jednotka.Visible = True
            .Jednotka.Text = "C"
        End With

        ' Only a stored "0" opens the charging tab. Any other value, including a missing setting,
        ' opens the discharging tab.
        If ReadSetting("Setting\Ostatni_Baterie", "TabPage") = "0" Then
            TabControl1.SelectTab(0)
        Else
            TabControl1.SelectTab(1)
        End If

        Dim Akce As String = CStr(ReadSetting("Setting\Ostatni_Baterie", "Action"))
        Dim A2 As String = CStr(ReadSetting("Setting\Ostatni_Baterie", "Action2"))
        '===============================================

        If Akce = "1" Then
            RadioButton1.Checked = True
        ElseIf Akce = "2" Then
            RadioButton2.Checked = True
        Else
            RadioButton3.Checked = True
        End If
        '===============================================
        If A2 = "1" Then
            RadioButton101.Checked = True
        ElseIf A2 = "2" Then
            RadioButton102.Checked = True
        Else
            RadioButton103.Checked = True
        End If

        ' Setting Checked raises CheckedChanged, but RadioChanged only relabels the selected tab,
        ' so both tabs are relabelled here explicitly.
        RadioSet()

    End Sub

    ''' <summary>
    ''' Runs once before the first page. It sets the document name and margins from the shared
    ''' tLeft/tTop/tRight/tbottom values, then derives the printable area and the two text columns.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        Me.PrintDocument1.DocumentName = AppProductName & " - " & Me.Label1.Text
        With PrintDocument1.DefaultPageSettings()
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom
            ' Example: paper 827 wide with left and right margins of 50 gives pageWidth 727.
            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            X1 = .Margins.Left
            X2 = X1 + 30
        End With

        ' In landscape the paper's height is the horizontal extent, so width and height are
        ' computed the other way round.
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

    Dim a As Integer
    ''' <summary>
    ''' Draws one page: the tab title next to the module icon, a rule, the inputs section, the
    ''' results section and a footer. It reads the values straight from the visible tab's controls.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim rc As Rectangle = e.MarginBounds

        a += 1
        With e.Graphics
            .TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            ' The title sits 5 units right of the icon. It is vertically centred on it: half the
            ' icon height minus half the font height from the top margin.
            .DrawString(TabControl1.SelectedTab.Text, tableFont, Brushes.Black, rc.Left + Me.ModulIcon.Width + 5, rc.Top + (Me.ModulIcon.Height / 2) - (tableFont.Height / 2))
        End With

        'Nakreslíme obrsi modulu
        Dim RectOb As New Rectangle(rc.Left, rc.Top, Me.ModulIcon.Width, Me.ModulIcon.Height)
        e.Graphics.DrawImage(Me.ModulIcon.Image, RectOb)

        'Nakreslíme čáru
        Dim myPen As Pen
        myPen = New Pen(Color.Black, 3)
        ' A 3-unit line spans the margin width 5 units below the icon. Content starts 30 units
        ' below the icon.
        e.Graphics.DrawLine(myPen, rc.Left, rc.Top + Me.ModulIcon.Height + 5, rc.Width + rc.Left, rc.Top + Me.ModulIcon.Height + 5)
        myPen.Dispose()
        Y = rc.Top + Me.ModulIcon.Height + 30

        '===========================================================
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Each line is "label:   value unit" taken from the input row. Inputs use TextBox and
            ' results use Vysledek. The line step is the item font height, with 10 extra after a
            ' header and 20 between sections.
            e.Graphics.DrawString(Me.GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawString(Me.InputBox1.Popis.Text & ":   " & Me.InputBox1.TextBox.Text & " " & Me.InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(Me.InputBox2.Popis.Text & ":   " & Me.InputBox2.TextBox.Text & " " & Me.InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            '=====================================================
            Y += itemFont.Height + 20
            e.Graphics.DrawString(Me.GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawString(Me.InputBox3.Popis.Text & ":   " & Me.InputBox3.Vysledek.Text & " " & Me.InputBox3.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(Me.InputBox4.Popis.Text & ":   " & Me.InputBox4.Vysledek.Text & " " & Me.InputBox4.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        Else
            e.Graphics.DrawString(Me.GroupBox102.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawString(Me.InputBox101.Popis.Text & ":   " & Me.InputBox101.TextBox.Text & " " & Me.InputBox101.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(Me.InputBox102.Popis.Text & ":   " & Me.InputBox102.TextBox.Text & " " & Me.InputBox102.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            '=====================================================
            Y += itemFont.Height + 20
            e.Graphics.DrawString(Me.GroupBox103.Text, headerFont, Brushes.Black, X1, Y)
            Y += itemFont.Height + 10
            e.Graphics.DrawString(Me.InputBox103.Popis.Text & ":   " & Me.InputBox103.Vysledek.Text & " " & Me.InputBox103.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            Y += itemFont.Height
            e.Graphics.DrawString(Me.InputBox104.Popis.Text & ":   " & Me.InputBox104.Vysledek.Text & " " & Me.InputBox104.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
        End If
        '============================================
        'Tisk patičky
        myPen = New Pen(Color.Black, 1)
        ' Footer rule 28 units above the bottom margin. The footer text sits 22 units above it.
        e.Graphics.DrawLine(myPen, rc.Left, rc.Top + rc.Height - 28, rc.Width + rc.Left, rc.Top + rc.Height - 28)
        myPen.Dispose()
        Dim textSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, rc.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, _
                              itemFont, Brushes.Black, _
                              rc.Left, _
                              rc.Top + rc.Height - 22)
        textSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, rc.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, _
                              itemFont, Brushes.Black, _
                              rc.Width + rc.Left - textSize.Width, _
                              rc.Top + rc.Height - 22)

        itm += 1
        ' Everything fits on one page, so printing always stops after this page.
        e.HasMorePages = False
    End Sub

#End Region

    ''' <summary>
    ''' CheckedChanged also fires on the button being unchecked. Reacting only when checked runs
    ''' RadioChanged once per switch, not twice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then RadioChanged()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then RadioChanged()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then RadioChanged()
    End Sub
    Private Sub RadioButton101_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton101.CheckedChanged
        If RadioButton101.Checked = True Then RadioChanged()
    End Sub

    Private Sub Radiobutton102_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton102.CheckedChanged
        If RadioButton102.Checked = True Then RadioChanged()
    End Sub

    Private Sub Radiobutton103_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton103.CheckedChanged
        If RadioButton103.Checked = True Then RadioChanged()
    End Sub

    ''' <summary>
    ''' Stores the index of the newly selected tab. Modul_Load restores it on the next opening.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Ostatni_Baterie", "TabPage", e.TabPageIndex.ToString)
    End Sub

End Class
