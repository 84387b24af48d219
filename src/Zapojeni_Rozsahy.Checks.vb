' Part of the Zapojeni_Rozsahy form: range checks for the input boxes, plus helpers that reset the
' form, switch the diagram and normalise the lists. Each Validating handler passes its box's text
' to a matching KontrolaInputBox function, which scales the value by the unit combo and reports a
' translated Min;Max message. RadioChanged stores the chosen wiring, redraws the diagram through
' ShowPicture and clears stale results. Napln copies the range list of one tab into a second list
' with unit suffixes stripped and values converted. Smazat resets whichever tab is selected.
Option Strict Off
Option Explicit On 
Imports System.Resources
Imports System.ComponentModel
Partial Public Class Zapojeni_Rozsahy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the radio choice as "1" or "2" under the Action key with VB's SaveSetting, so the
    ''' choice is kept between runs. It then redraws the diagram and blanks the ten result fields on
    ''' the first tab, so no result worked out for the other wiring stays on screen.
    ''' </summary>
    Private Sub RadioChanged()
        If RadioButton1.Checked = True Then
            SaveSetting("Setting\Zapojeni_Rozsahy", "Action", "1")
        Else
            SaveSetting("Setting\Zapojeni_Rozsahy", "Action", "2")
        End If
        ShowPicture()
        InputBox4.Vysledek.Text = String.Empty
        InputBox5.Vysledek.Text = String.Empty
        InputBox6.Vysledek.Text = String.Empty
        InputBox7.Vysledek.Text = String.Empty
        InputBox8.Vysledek.Text = String.Empty
        InputBox9.Vysledek.Text = String.Empty
        InputBox10.Vysledek.Text = String.Empty
        InputBox11.Vysledek.Text = String.Empty
        InputBox12.Vysledek.Text = String.Empty
        InputBox13.Vysledek.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Only one picture is left visible at a time. All pictures in the active group are hidden
    ''' first, then the one matching the current number of ranges in the list is shown. A count
    ''' above five leaves every picture in that group hidden.
    ''' </summary>
    Private Sub ShowPicture()
        Dim ua As Integer
        Dim ub As Integer
        Dim uc As Integer
        ' The first tab picks between two picture sets using the radio buttons. Any other tab has
        ' a single set driven by ListView101.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            PictureBox1_0.Visible = False : PictureBox1_1.Visible = False : PictureBox1_2.Visible = False : PictureBox1_3.Visible = False : PictureBox1_4.Visible = False : PictureBox1_5.Visible = False
            PictureBox2_0.Visible = False : PictureBox2_1.Visible = False : PictureBox2_2.Visible = False : PictureBox2_3.Visible = False : PictureBox2_4.Visible = False : PictureBox2_5.Visible = False

            If RadioButton1.Checked = True Then
                Select Case ListView1.Items.Count
                    Case 0
                        PictureBox1_0.Visible = True
                    Case 1
                        PictureBox1_1.Visible = True
                    Case 2
                        PictureBox1_2.Visible = True
                    Case 3
                        PictureBox1_3.Visible = True
                    Case 4
                        PictureBox1_4.Visible = True
                    Case 5
                        PictureBox1_5.Visible = True
                End Select
            Else
                Select Case ListView1.Items.Count
                    Case 0
                        PictureBox2_0.Visible = True
                    Case 1
                        PictureBox2_1.Visible = True
                    Case 2
                        PictureBox2_2.Visible = True
                    Case 3
                        PictureBox2_3.Visible = True
                    Case 4
                        PictureBox2_4.Visible = True
                    Case 5
                        PictureBox2_5.Visible = True
                End Select
            End If
        Else
            PictureBox101_0.Visible = False : PictureBox101_1.Visible = False : PictureBox101_2.Visible = False : PictureBox101_3.Visible = False : PictureBox101_4.Visible = False : PictureBox101_5.Visible = False
            Select Case ListView101.Items.Count
                Case 0
                    PictureBox101_0.Visible = True
                Case 1
                    PictureBox101_1.Visible = True
                Case 2
                    PictureBox101_2.Visible = True
                Case 3
                    PictureBox101_3.Visible = True
                Case 4
                    PictureBox101_4.Visible = True
                Case 5
                    PictureBox101_5.Visible = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' List = 1 reads ListView1 and fills ListView2; List = 2 reads ListView101 and fills
    ''' ListView102. Both target lists are cleared first in every case, so any other value leaves
    ''' both empty.
    ''' </summary>
    Private Sub Napln(ByVal List As Byte)
        Dim ItemX As System.Windows.Forms.ListViewItem
        Dim I As Integer
        Dim STemp As String
        Dim SText As String
        ListView2.Items.Clear()
        ListView102.Items.Clear()
        If List = 1 Then
            For Each ItemX In ListView1.Items
                STemp = String.Empty
                SText = String.Empty
                ' Splits each item's text one character at a time: digits, '.' and ',' go to
                ' STemp, and everything else, spaces included, goes to SText as the unit. For
                ' example, "5 mA" gives STemp "5" and SText " mA".
                For I = 1 To Len(ItemX.Text)
                    If Char.IsNumber(CChar(Mid(ItemX.Text, I, 1))) Then
                        STemp &= Mid(ItemX.Text, I, 1)
                    ElseIf Mid(ItemX.Text, I, 1) = "." Or Mid(ItemX.Text, I, 1) = "," Then
                        STemp &= Mid(ItemX.Text, I, 1)
                    Else
                        SText &= Mid(ItemX.Text, I, 1)
                    End If
                Next

                ' Items with no digits at all add nothing, so the output list can be shorter than
                ' the source.
                If STemp <> "" Then

                    ' Brings current values to one base unit: μA is divided by 1,000,000 and mA by
                    ' 1000. "5 mA" becomes 0.005. Any other suffix, or none, is copied as the bare
                    ' number.
                    If Trim(SText) = "μA" Then
                        ListView2.Items.Add(CStr(CDbl(STemp) / 1000000))
                    ElseIf Trim(SText) = "mA" Then
                        ListView2.Items.Add(CStr(CDbl(STemp) / 1000))
                    Else
                        ListView2.Items.Add(STemp)
                    End If
                End If
            Next

        ElseIf List = 2 Then

            For Each ItemX In ListView101.Items
                STemp = String.Empty
                SText = String.Empty
                For I = 1 To Len(ItemX.Text)
                    If Char.IsNumber(CChar(Mid(ItemX.Text, I, 1))) Then
                        STemp &= Mid(ItemX.Text, I, 1)
                    ElseIf Mid(ItemX.Text, I, 1) = "." Or Mid(ItemX.Text, I, 1) = "," Then
                        STemp &= Mid(ItemX.Text, I, 1)
                    Else
                        SText &= Mid(ItemX.Text, I, 1)
                    End If
                Next

                If STemp <> "" Then

                    ' The voltage list only converts mV (for example "200 mV" becomes 0.2). Every
                    ' other suffix keeps the number unchanged.
                    If Trim(SText) = "mV" Then
                        ListView102.Items.Add(CStr(CDbl(STemp) / 1000))
                    Else
                        ListView102.Items.Add(STemp)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Empty text counts as valid, so a blank field raises no error. Otherwise the value is scaled
    ''' by the unit combo: index 0 divides by 1000, index 2 multiplies by 1000, and index 1 keeps it
    ''' as typed. The result must lie in 0.1..9000, which matches the message's 100 μA and 9 A when
    ''' index 1 is mA. Example: 50 at index 0 gives 0.05, which is below 0.1 and rejected.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Lng As String
        Lng = Language & "/Global/"

        If RN.Length = 0 Then
            KontrolaInputBox1 = True
            Exit Function
        End If
        Try
            ' RN is refilled from InputBox1's own text, not from the argument. With Option Strict
            ' Off the Double result is stored back into the String RN and converted again by CDbl
            ' below.
            If InputBox1.JednotkaCombo.SelectedIndex = 0 Then
                RN = CDbl(InputBox1.TextBox.Text) / 1000
            ElseIf InputBox1.JednotkaCombo.SelectedIndex = 2 Then
                RN = CDbl(InputBox1.TextBox.Text) * 1000
            End If
            If CDbl(RN) < 0.1 Or CDbl(RN) > 9000.0# Then
                StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 μA; 9 A"
                KontrolaInputBox1 = False
                Exit Function
            End If
        Catch
            StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 μA; 9 A"
            KontrolaInputBox1 = False
            Exit Function
        End Try
        KontrolaInputBox1 = True
    End Function
    ''' <summary>
    ''' On failure the error icon is set and focus is sent back to the text box. e.Cancel is left
    ''' untouched, so the box is kept active by focus alone. Clearing the error with Nothing removes
    ''' an earlier message once the value passes.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String
        If KontrolaInputBox1(InputBox1.TextBox.Text, StrError) = False Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Resistance check: index 0 divides by 1000, and any other index keeps the value. Accepts
    ''' 0.001..999, matching 1 mΩ..999 Ω. For example, 0.5 at index 0 gives 0.0005 and fails.
    ''' </summary>
    Private Function KontrolaInputbox2(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Lng As String
        Lng = Language & "/Global/"

        If RN.Length = 0 Then
            KontrolaInputbox2 = True
            Exit Function
        End If
        Try
            If InputBox2.JednotkaCombo.SelectedIndex = 0 Then
                RN = CDbl(InputBox2.TextBox.Text) / 1000
            End If
            If CDbl(RN) < 0.001 Or CDbl(RN) > 999.0# Then
                StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mΩ; 999 Ω"
                KontrolaInputbox2 = False
                Exit Function
            End If
        Catch
            StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mΩ; 999 Ω"
            KontrolaInputbox2 = False
            Exit Function
        End Try
        KontrolaInputbox2 = True
    End Function
    ''' <summary>
    ''' Same pattern as the first box: show the message and refocus on failure, clear it on success.
    ''' </summary>
    Private Sub Inputbox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim StrError As String
        If KontrolaInputbox2(InputBox2.TextBox.Text, StrError) = False Then
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, StrError)
            InputBox2.TextBox.Focus()
        Else
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Scaled like the first box (index 0 ÷1000, index 2 ×1000), but with a wider window of
    ''' 0.2..99000, reported as 200 μA..99 A. For example, 99 at index 2 gives 99000 and passes,
    ''' while 100 at index 2 fails.
    ''' </summary>
    Private Function KontrolaInputbox3(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Lng As String
        Lng = Language & "/Global/"

        If RN.Length = 0 Then
            KontrolaInputbox3 = True
            Exit Function
        End If
        Try
            If InputBox3.JednotkaCombo.SelectedIndex = 0 Then
                RN = CDbl(InputBox3.TextBox.Text) / 1000
            ElseIf InputBox3.JednotkaCombo.SelectedIndex = 2 Then
                RN = CDbl(InputBox3.TextBox.Text) * 1000
            End If
            If CDbl(RN) < 0.2 Or CDbl(RN) > 99000.0# Then
                StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 200 μA; 99 A"
                KontrolaInputbox3 = False
                Exit Function
            End If
        Catch
            StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 200 μA; 99 A"
            KontrolaInputbox3 = False
            Exit Function
        End Try
        KontrolaInputbox3 = True
    End Function
    ''' <summary>
    ''' Sets or clears the error on InputBox3 from the result of KontrolaInputbox3.
    ''' </summary>
    Private Sub Inputbox3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox3.Validating
        Dim StrError As String
        If KontrolaInputbox3(InputBox3.TextBox.Text, StrError) = False Then
            InputBox3.ErrorProvider.SetError(InputBox3.TextBox, StrError)
            InputBox3.TextBox.Focus()
        Else
            InputBox3.ErrorProvider.SetError(InputBox3.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Voltage check with three scales: index 0 divides by 1,000,000, index 1 by 1000, and index 2
    ''' keeps the value. Accepts 0.0001..999, reported as 100 μV..999 V. Example: 50 at index 0
    ''' gives 0.00005 and is rejected, while 100 at index 0 gives exactly 0.0001 and passes.
    ''' </summary>
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Lng As String
        Lng = Language & "/Global/"

        If RN.Length = 0 Then
            KontrolaInputBox101 = True
            Exit Function
        End If
        Try
            If InputBox101.JednotkaCombo.SelectedIndex = 0 Then
                RN = CDbl(InputBox101.TextBox.Text) / 1000000
            ElseIf InputBox101.JednotkaCombo.SelectedIndex = 1 Then
                RN = CDbl(InputBox101.TextBox.Text) / 1000
            End If
            If CDbl(RN) < 0.0001 Or CDbl(RN) > 999.0# Then
                StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 μV; 999 V"
                KontrolaInputBox101 = False
                Exit Function
            End If
        Catch
            StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 μV; 999 V"
            KontrolaInputBox101 = False
            Exit Function
        End Try
        KontrolaInputBox101 = True
    End Function
    ''' <summary>
    ''' Error display for the first input on the second tab. It follows the same refocus-on-failure
    ''' pattern.
    ''' </summary>
    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim StrError As String
        If KontrolaInputBox101(InputBox101.TextBox.Text, StrError) = False Then
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, StrError)
            InputBox101.TextBox.Focus()
        Else
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Index 0 divides by 1000. The window 0.1..999 is reported as 100 μA..999 mA, so 100 at index
    ''' 0 lands exactly on the 0.1 minimum and is accepted.
    ''' </summary>
    Private Function KontrolaInputBox102(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Lng As String
        Lng = Language & "/Global/"

        If RN.Length = 0 Then
            KontrolaInputBox102 = True
            Exit Function
        End If
        Try
            If InputBox102.JednotkaCombo.SelectedIndex = 0 Then
                RN = CDbl(InputBox102.TextBox.Text) / 1000
            End If
            If CDbl(RN) < 0.1 Or CDbl(RN) > 999.0# Then
                StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 μA; 999 mA"
                KontrolaInputBox102 = False
                Exit Function
            End If
        Catch
            StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 μA; 999 mA"
            KontrolaInputBox102 = False
            Exit Function
        End Try
        KontrolaInputBox102 = True
    End Function
    ''' <summary>
    ''' Sets or clears the error on InputBox102 based on KontrolaInputBox102.
    ''' </summary>
    Private Sub InputBox102_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating
        Dim StrError As String
        If KontrolaInputBox102(InputBox102.TextBox.Text, StrError) = False Then
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, StrError)
            InputBox102.TextBox.Focus()
        Else
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Index 0 divides by 1000. The window 0.1..99999 is reported as 100 mV..99999 V. For example,
    ''' 50 at index 0 gives 0.05 and fails.
    ''' </summary>
    Private Function KontrolaInputBox103(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Lng As String
        Lng = Language & "/Global/"

        If RN.Length = 0 Then
            KontrolaInputBox103 = True
            Exit Function
        End If
        Try
            If InputBox103.JednotkaCombo.SelectedIndex = 0 Then
                RN = CDbl(InputBox103.TextBox.Text) / 1000
            End If
            If CDbl(RN) < 0.1 Or CDbl(RN) > 99999.0# Then
                StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 mV; 99999 V"
                KontrolaInputBox103 = False
                Exit Function
            End If
        Catch
            StrError = Translate(Lng & "Info01", "Povolená hodnota (Min;Max)") & ": 100 mV; 99999 V"
            KontrolaInputBox103 = False
            Exit Function
        End Try
        KontrolaInputBox103 = True
    End Function
    ''' <summary>
    ''' Sets or clears the error on InputBox103 based on KontrolaInputBox103.
    ''' </summary>
    Private Sub InputBox103_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox103.Validating
        Dim StrError As String
        If KontrolaInputBox103(InputBox103.TextBox.Text, StrError) = False Then
            InputBox103.ErrorProvider.SetError(InputBox103.TextBox, StrError)
            InputBox103.TextBox.Focus()
        Else
            InputBox103.ErrorProvider.SetError(InputBox103.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Public reset that acts only on the tab currently selected. It empties the three inputs and
    ''' the range list, hides the result group and its ten result boxes, and blanks their texts.
    ''' </summary>
    Public Sub Smazat()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            InputBox1.Focus()
            InputBox1.TextBox.Text = String.Empty
            InputBox2.TextBox.Text = String.Empty
            InputBox3.TextBox.Text = String.Empty
            ListView1.Items.Clear()
            GroupBox3.Visible = False
            InputBox4.Visible = False
            InputBox5.Visible = False
            InputBox6.Visible = False
            InputBox7.Visible = False
            InputBox8.Visible = False
            InputBox9.Visible = False
            InputBox10.Visible = False
            InputBox11.Visible = False
            InputBox12.Visible = False
            InputBox13.Visible = False
            InputBox4.Vysledek.Text = String.Empty
            InputBox5.Vysledek.Text = String.Empty
            InputBox6.Vysledek.Text = String.Empty
            InputBox7.Vysledek.Text = String.Empty
            InputBox8.Vysledek.Text = String.Empty
            InputBox9.Vysledek.Text = String.Empty
            InputBox10.Vysledek.Text = String.Empty
            InputBox11.Vysledek.Text = String.Empty
            InputBox12.Vysledek.Text = String.Empty
            InputBox13.Vysledek.Text = String.Empty
            ' Shrinks the scroll panel to end 5 pixels below the input group, since the hidden
            ' result controls no longer need room.
            Panel2.Height = GroupBox2.Top + GroupBox2.Height + 5
            ' Zeroes the stored helper value for this tab, so the next calculation starts from
            ' 0.0.
            PomocStara1 = 0.0#
            ' Focus goes to the panel and then back to the first input, leaving the cursor in
            ' InputBox1 ready for new entry.
            Panel2.Focus()
            InputBox1.Focus()
        Else
            ' Second-tab branch, mirroring the first with the 101–113 controls, Panel102 and
            ' PomocStara101.
            InputBox101.Focus()
            InputBox101.TextBox.Text = String.Empty
            InputBox102.TextBox.Text = String.Empty
            InputBox103.TextBox.Text = String.Empty
            ListView101.Items.Clear()
            GroupBox103.Visible = False
            InputBox104.Visible = False
            InputBox105.Visible = False
            InputBox106.Visible = False
            InputBox107.Visible = False
            InputBox108.Visible = False
            InputBox109.Visible = False
            InputBox110.Visible = False
            InputBox111.Visible = False
            InputBox112.Visible = False
            InputBox113.Visible = False
            InputBox104.Vysledek.Text = String.Empty
            InputBox105.Vysledek.Text = String.Empty
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty
            InputBox108.Vysledek.Text = String.Empty
            InputBox109.Vysledek.Text = String.Empty
            InputBox110.Vysledek.Text = String.Empty
            InputBox111.Vysledek.Text = String.Empty
            InputBox112.Vysledek.Text = String.Empty
            InputBox113.Vysledek.Text = String.Empty
            Panel102.Height = GroupBox102.Top + GroupBox102.Height + 5
            PomocStara101 = 0.0#
            Panel102.Focus()
            InputBox101.Focus()
        End If

    End Sub

End Class
