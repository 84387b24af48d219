' Keeps four circuit sections of the form in step with their option checkboxes, and range-checks
' typed values. CheckSet reads each section's two checkboxes. It shows one of four pictures and up
' to three extra labelled inputs, then works out the group box height, the picture position and
' the panel size from the last visible input. The layout follows the checkboxes only when CheckSet
' is called. Each Kontrola function tests one input's text against fixed bounds and returns a
' message by reference. The matching Validating handler attaches that message to the box's
' ErrorProvider and returns focus, or clears it when the value passes.
Partial Public Class Zapojeni_Usmernovace
    Inherits Form
#Region "Kontrola"

    ''' <summary>
    ''' Each section is decided by a four-way If on its two checkboxes. Every branch sets all four
    ''' picture visibilities and all three optional input visibilities itself, so the result never
    ''' depends on what the previous call left visible. After the four sections, a loop sets the
    ''' unit label of Pole(T, 9) for T from 0 to 3. It uses μF when the checkbox that Prvek returns
    ''' for T and 1 is checked, and A otherwise; IIf only picks between two literals here.
    ''' </summary>
    Private Sub CheckSet()
        ' Labels come from three translation key groups: this form's own and two others whose keys
        ' are reused here. Each Translate call also passes the Czech default text beside the key.
        Dim Prefix_G As String = Language & "/Zapojeni_Usmernovace/"
        Dim Prefix_N As String = Language & "/Zapojeni_Nasobic/"
        Dim Prefix_K As String = Language & "/Prev_CKKeramika/"



        ' Neither option is set, so only the base inputs up to InputBox8 stay, and PictureBox1 is
        ' the picture shown.
        If CheckBox1.Checked = False And CheckBox2.Checked = False Then
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox1.Visible = True

            InputBox9.Visible = False
            InputBox10.Visible = False
            InputBox11.Visible = False

            ' The group box ends 10 pixels below the last visible input, so it shrinks or grows
            ' with the branch. For example, InputBox8 at Top 200 with Height 25 gives a height of
            ' 235.
            GroupBox3.Height = InputBox8.Top + InputBox8.Height + 10
            ' The picture goes 5 pixels under the resized group box, aligned with GroupBox2's left
            ' edge, so the height must be set first. For example, GroupBox3 at Top 40 with height
            ' 235 puts the picture at y 280.
            PictureBox1.Location = New Point(GroupBox2.Left, GroupBox3.Top + GroupBox3.Height + 5)

            ' The panel is sized to the picture's right and bottom edges plus 5, so it must follow
            ' the picture move. A picture at x 10, width 400, y 280 and height 300 makes the panel
            ' 415 by 585.
            Panel2.Width = PictureBox1.Left + PictureBox1.Width + 5
            Panel2.Height = PictureBox1.Top + PictureBox1.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = False Then
            PictureBox1.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox2.Visible = True

            ' The label is rewritten on each call rather than set once, because the same InputBox9
            ' carries the fuse label in the second-option-only branch.
            InputBox9.Popis.Text = Translate(Prefix_K & "Item03", "Kapacita kondenzátoru")
            InputBox9.Visible = True
            InputBox10.Popis.Text = Translate(Prefix_N & "Item06", "Maximální napětí na kondenzátoru")
            InputBox10.Visible = True
            InputBox11.Visible = False

            ' InputBox10 is now the lowest visible input, so the height is measured from it
            ' instead of InputBox8.
            GroupBox3.Height = InputBox10.Top + InputBox10.Height + 10
            PictureBox2.Location = New Point(GroupBox2.Left, GroupBox3.Top + GroupBox3.Height + 5)

            Panel2.Width = PictureBox2.Left + PictureBox2.Width + 5
            Panel2.Height = PictureBox2.Top + PictureBox2.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox1.Checked = False And CheckBox2.Checked = True Then
            PictureBox1.Visible = False
            PictureBox2.Visible = False
            PictureBox4.Visible = False
            PictureBox3.Visible = True


            ' The label swap here is what lets one box serve either capacitance or fuse, depending
            ' on the branch taken.
            InputBox9.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox9.Visible = True
            InputBox10.Visible = False
            InputBox11.Visible = False

            GroupBox3.Height = InputBox9.Top + InputBox9.Height + 10
            PictureBox3.Location = New Point(GroupBox2.Left, GroupBox3.Top + GroupBox3.Height + 5)

            Panel2.Width = PictureBox3.Left + PictureBox3.Width + 5
            Panel2.Height = PictureBox3.Top + PictureBox3.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox1.Checked = True And CheckBox2.Checked = True Then
            PictureBox1.Visible = False
            PictureBox2.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = True


            InputBox9.Popis.Text = Translate(Prefix_K & "Item03", "Kapacita kondenzátoru")
            InputBox9.Visible = True
            InputBox10.Popis.Text = Translate(Prefix_N & "Item06", "Maximální napětí na kondenzátoru")
            InputBox10.Visible = True
            InputBox11.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox11.Visible = True

            ' The tallest layout: the group box ends under InputBox11, and every later position is
            ' pushed down by it.
            GroupBox3.Height = InputBox11.Top + InputBox11.Height + 10
            PictureBox4.Location = New Point(GroupBox2.Left, GroupBox3.Top + GroupBox3.Height + 5)

            Panel2.Width = PictureBox4.Left + PictureBox4.Width + 5
            Panel2.Height = PictureBox4.Top + PictureBox4.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        End If
        '-----------------------------------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------------------------------------
        'Pro 2-Půlperiodu
        If CheckBox101.Checked = False And CheckBox102.Checked = False Then
            ' The 1xx section repeats the same four cases with its own controls. It touches only
            ' GroupBox103, PictureBox101 to 104, InputBox109 to 111 and Panel102, so its layout
            ' never affects the first section.
            PictureBox102.Visible = False
            PictureBox103.Visible = False
            PictureBox104.Visible = False
            PictureBox101.Visible = True

            InputBox109.Visible = False
            InputBox110.Visible = False
            InputBox111.Visible = False

            GroupBox103.Height = InputBox108.Top + InputBox108.Height + 10
            PictureBox101.Location = New Point(GroupBox102.Left, GroupBox103.Top + GroupBox103.Height + 5)

            Panel102.Width = PictureBox101.Left + PictureBox101.Width + 5
            Panel102.Height = PictureBox101.Top + PictureBox101.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox101.Checked = True And CheckBox102.Checked = False Then
            ' The 1xx section's first-option-only branch uses the same capacitance and voltage
            ' labels as the first section.
            PictureBox101.Visible = False
            PictureBox103.Visible = False
            PictureBox104.Visible = False
            PictureBox102.Visible = True

            InputBox109.Popis.Text = Translate(Prefix_K & "Item03", "Kapacita kondenzátoru")
            InputBox109.Visible = True
            InputBox110.Popis.Text = Translate(Prefix_N & "Item06", "Maximální napětí na kondenzátoru")
            InputBox110.Visible = True
            InputBox111.Visible = False

            GroupBox103.Height = InputBox110.Top + InputBox110.Height + 10
            PictureBox102.Location = New Point(GroupBox102.Left, GroupBox103.Top + GroupBox103.Height + 5)

            Panel102.Width = PictureBox102.Left + PictureBox102.Width + 5
            Panel102.Height = PictureBox102.Top + PictureBox102.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox101.Checked = False And CheckBox102.Checked = True Then
            PictureBox101.Visible = False
            PictureBox102.Visible = False
            PictureBox104.Visible = False
            PictureBox103.Visible = True

            ' The fuse label again takes the first extra slot when only the second 1xx option is
            ' set.
            InputBox109.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox109.Visible = True
            InputBox110.Visible = False
            InputBox111.Visible = False

            GroupBox103.Height = InputBox109.Top + InputBox109.Height + 10
            PictureBox103.Location = New Point(GroupBox102.Left, GroupBox103.Top + GroupBox103.Height + 5)

            Panel102.Width = PictureBox103.Left + PictureBox103.Width + 5
            Panel102.Height = PictureBox103.Top + PictureBox103.Height + 5
            '-----------------------------------------------------------------------------------------------------------

        ElseIf CheckBox101.Checked = True And CheckBox102.Checked = True Then
            PictureBox101.Visible = False
            PictureBox102.Visible = False
            PictureBox103.Visible = False
            PictureBox104.Visible = True

            InputBox109.Popis.Text = Translate(Prefix_K & "Item03", "Kapacita kondenzátoru")
            InputBox109.Visible = True
            InputBox110.Popis.Text = Translate(Prefix_N & "Item06", "Maximální napětí na kondenzátoru")
            InputBox110.Visible = True
            InputBox111.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox111.Visible = True

            GroupBox103.Height = InputBox111.Top + InputBox111.Height + 10
            PictureBox104.Location = New Point(GroupBox102.Left, GroupBox103.Top + GroupBox103.Height + 5)

            Panel102.Width = PictureBox104.Left + PictureBox104.Width + 5
            Panel102.Height = PictureBox104.Top + PictureBox104.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        End If
        '-----------------------------------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------------------------------------
        'Pro můstek
        If CheckBox201.Checked = False And CheckBox202.Checked = False Then
            ' The 2xx section follows the same pattern with the same translation keys, sizing
            ' GroupBox203 and Panel202 from its own inputs.
            PictureBox202.Visible = False
            PictureBox203.Visible = False
            PictureBox204.Visible = False
            PictureBox201.Visible = True

            InputBox209.Visible = False
            InputBox210.Visible = False
            InputBox211.Visible = False

            GroupBox203.Height = InputBox208.Top + InputBox208.Height + 10
            PictureBox201.Location = New Point(GroupBox202.Left, GroupBox203.Top + GroupBox203.Height + 5)

            Panel202.Width = PictureBox201.Left + PictureBox201.Width + 5
            Panel202.Height = PictureBox201.Top + PictureBox201.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox201.Checked = True And CheckBox202.Checked = False Then
            PictureBox201.Visible = False
            PictureBox203.Visible = False
            PictureBox204.Visible = False
            PictureBox202.Visible = True

            InputBox209.Popis.Text = Translate(Prefix_K & "Item03", "Kapacita kondenzátoru")
            InputBox209.Visible = True
            InputBox210.Popis.Text = Translate(Prefix_N & "Item06", "Maximální napětí na kondenzátoru")
            InputBox210.Visible = True
            InputBox211.Visible = False

            GroupBox203.Height = InputBox210.Top + InputBox210.Height + 10
            PictureBox202.Location = New Point(GroupBox202.Left, GroupBox203.Top + GroupBox203.Height + 5)

            Panel202.Width = PictureBox202.Left + PictureBox202.Width + 5
            Panel202.Height = PictureBox202.Top + PictureBox202.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox201.Checked = False And CheckBox202.Checked = True Then
            PictureBox201.Visible = False
            PictureBox202.Visible = False
            PictureBox204.Visible = False
            PictureBox203.Visible = True

            InputBox209.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox209.Visible = True
            InputBox210.Visible = False
            InputBox211.Visible = False

            GroupBox203.Height = InputBox209.Top + InputBox209.Height + 10
            PictureBox203.Location = New Point(GroupBox202.Left, GroupBox203.Top + GroupBox203.Height + 5)

            Panel202.Width = PictureBox203.Left + PictureBox203.Width + 5
            Panel202.Height = PictureBox203.Top + PictureBox203.Height + 5
            '-----------------------------------------------------------------------------------------------------------

        ElseIf CheckBox201.Checked = True And CheckBox202.Checked = True Then
            PictureBox201.Visible = False
            PictureBox202.Visible = False
            PictureBox203.Visible = False
            PictureBox204.Visible = True

            ' As in the other sections, both options fill all three extra 2xx inputs, and the fuse
            ' goes to InputBox211.
            InputBox209.Popis.Text = Translate(Prefix_K & "Item03", "Kapacita kondenzátoru")
            InputBox209.Visible = True
            InputBox210.Popis.Text = Translate(Prefix_N & "Item06", "Maximální napětí na kondenzátoru")
            InputBox210.Visible = True
            InputBox211.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox211.Visible = True

            GroupBox203.Height = InputBox211.Top + InputBox211.Height + 10
            PictureBox204.Location = New Point(GroupBox202.Left, GroupBox203.Top + GroupBox203.Height + 5)

            Panel202.Width = PictureBox204.Left + PictureBox204.Width + 5
            Panel202.Height = PictureBox204.Top + PictureBox204.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        End If
        '-----------------------------------------------------------------------------------------------------------
        'Pro u less můstek
        If CheckBox301.Checked = False And CheckBox302.Checked = False Then
            ' The 3xx section has the same layout rules. Its capacitance and voltage labels come
            ' from the Item05 and Item07 keys, with plural Czech defaults, instead of Item03 and
            ' Item06.
            PictureBox302.Visible = False
            PictureBox303.Visible = False
            PictureBox304.Visible = False
            PictureBox301.Visible = True

            InputBox309.Visible = False
            InputBox310.Visible = False
            InputBox311.Visible = False

            GroupBox303.Height = InputBox308.Top + InputBox308.Height + 10
            PictureBox301.Location = New Point(GroupBox302.Left, GroupBox303.Top + GroupBox303.Height + 5)

            Panel302.Width = PictureBox301.Left + PictureBox301.Width + 5
            Panel302.Height = PictureBox301.Top + PictureBox301.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox301.Checked = True And CheckBox302.Checked = False Then
            PictureBox301.Visible = False
            PictureBox303.Visible = False
            PictureBox304.Visible = False
            PictureBox302.Visible = True

            ' These two labels are the only place where the 3xx section differs from the other
            ' three.
            InputBox309.Popis.Text = Translate(Prefix_N & "Item05", "Kapacita kondenzátorů")
            InputBox309.Visible = True
            InputBox310.Popis.Text = Translate(Prefix_N & "Item07", "Maximální napětí na kondenzátorech")
            InputBox310.Visible = True
            InputBox311.Visible = False

            GroupBox303.Height = InputBox310.Top + InputBox310.Height + 10
            PictureBox302.Location = New Point(GroupBox302.Left, GroupBox303.Top + GroupBox303.Height + 5)

            Panel302.Width = PictureBox302.Left + PictureBox302.Width + 5
            Panel302.Height = PictureBox302.Top + PictureBox302.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox301.Checked = False And CheckBox302.Checked = True Then
            PictureBox301.Visible = False
            PictureBox302.Visible = False
            PictureBox304.Visible = False
            PictureBox303.Visible = True

            InputBox309.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox309.Visible = True
            InputBox310.Visible = False
            InputBox311.Visible = False

            GroupBox303.Height = InputBox309.Top + InputBox309.Height + 10
            PictureBox303.Location = New Point(GroupBox302.Left, GroupBox303.Top + GroupBox303.Height + 5)

            Panel302.Width = PictureBox303.Left + PictureBox303.Width + 5
            Panel302.Height = PictureBox303.Top + PictureBox303.Height + 5
            '-----------------------------------------------------------------------------------------------------------
        ElseIf CheckBox301.Checked = True And CheckBox302.Checked = True Then
            PictureBox301.Visible = False
            PictureBox302.Visible = False
            PictureBox303.Visible = False
            PictureBox304.Visible = True

            ' With both 3xx options set, the plural labels are kept and the fuse still comes from
            ' this form's own key group.
            InputBox309.Popis.Text = Translate(Prefix_N & "Item05", "Kapacita kondenzátorů")
            InputBox309.Visible = True
            InputBox310.Popis.Text = Translate(Prefix_N & "Item07", "Maximální napětí na kondenzátorech")
            InputBox310.Visible = True
            InputBox311.Popis.Text = Translate(Prefix_G & "Item10", "Minimální hodnota pojistky")
            InputBox311.Visible = True

            GroupBox303.Height = InputBox311.Top + InputBox311.Height + 10
            PictureBox304.Location = New Point(GroupBox302.Left, GroupBox303.Top + GroupBox303.Height + 5)

            Panel302.Width = PictureBox304.Left + PictureBox304.Width + 5
            Panel302.Height = PictureBox304.Top + PictureBox304.Height + 5
            '-----------------------------------------------------------------------------------------------------------

        End If
        '-----------------------------------------------------------------------------------------------------------
        ' Row 9 holds the filter capacitor with the filter on, otherwise the fuse.
        For T As Integer = 0 To 3 : Pole(T, 9).Jednotka.Text = IIf(CType(Prvek("CheckBox", T, 1), CheckBox).Checked, "μF", "A") : Next
    End Sub

    'Kontrola
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        ' An empty text counts as valid, so a blank field shows no error. Otherwise the value must
        ' convert and lie in 1 to 999 inclusive: 0.5 and 1000 fail, while 1 and 999 pass. StrError
        ' is written only on failure.
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            ' CDbl reads the text with the current culture's number format, so whether a given
            ' decimal separator is accepted depends on that culture.
            If CDbl(RN) < 1 Or CDbl(RN) > 999 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
                Return False
            End If
        Catch
            ' Text that CDbl cannot convert throws, and this catch reports the same range message
            ' as an out-of-range number, with no separate parsing message.
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs when InputBox1 is validated. A failing value puts the message on the ErrorProvider
    ''' beside the inner text box and sends focus back there.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputBox1(InputBox1.TextBox.Text, strChyba) Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, strChyba)
            ' Focus goes to the inner text box, not the InputBox control, so the user lands
            ' directly in the field to correct it.
            InputBox1.TextBox.Focus()
        Else
            ' Passing Nothing removes any message left by an earlier failed check.
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as KontrolaInputBox1 to InputBox2: empty passes, otherwise 1 to 999 V
    ''' inclusive.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            If CDbl(RN) < 1 Or CDbl(RN) > 999 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Pairs InputBox2 with KontrolaInputBox2 in the same way as the InputBox1 handler: set the
    ''' message and refocus, or clear it.
    ''' </summary>
    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputBox2(InputBox2.TextBox.Text, strChyba) Then
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, strChyba)
            InputBox2.TextBox.Focus()
        Else
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Checks a current whose unit is chosen in InputBox3's unit combo. At index 0 the entry is
    ''' divided by 1000 before the 0.001 to 99 bounds apply, which is why the message gives 1 mA as
    ''' the lower limit. At index 0, 500 gives 0.5 and passes, while 0.5 gives 0.0005 and fails. At
    ''' any other index, 120 fails against 99.
    ''' </summary>
    Private Function KontrolaInputbox3(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            If InputBox3.JednotkaCombo.SelectedIndex = 0 Then
                ' The conversion reads InputBox3.TextBox.Text rather than RN; the two are the same
                ' text when this runs from the Validating handler. CStr here and CDbl below
                ' convert under the same culture.
                RN = CStr(CDbl(InputBox3.TextBox.Text) / 1000)
            End If

            ' Both bounds are inclusive, so exactly 0.001 or exactly 99 after scaling passes.
            If CDbl(RN) < 0.001 Or CDbl(RN) > 99 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; " & "99 A"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; " & "99 A"
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Pairs InputBox3 with KontrolaInputbox3, so the unit chosen at validation time decides
    ''' whether the text is scaled.
    ''' </summary>
    Private Sub Inputbox3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox3.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputbox3(InputBox3.TextBox.Text, strChyba) Then
            InputBox3.ErrorProvider.SetError(InputBox3.TextBox, strChyba)
            InputBox3.TextBox.Focus()
        Else
            InputBox3.ErrorProvider.SetError(InputBox3.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Percentage input: empty is allowed, otherwise 40 to 100 inclusive. For example, 39.9 fails
    ''' and 40 passes.
    ''' </summary>
    Private Function KontrolaInputbox4(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            ' Unlike the current check, no unit combo is read, so the text is compared as typed.
            If CDbl(RN) < 40 Or CDbl(RN) > 100 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; " & "100 %"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; " & "100 %"
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Pairs InputBox4 with KontrolaInputbox4, using the same set-or-clear pattern as the other
    ''' handlers.
    ''' </summary>
    Private Sub Inputbox4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox4.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputbox4(InputBox4.TextBox.Text, strChyba) Then
            InputBox4.ErrorProvider.SetError(InputBox4.TextBox, strChyba)
            InputBox4.TextBox.Focus()
        Else
            InputBox4.ErrorProvider.SetError(InputBox4.TextBox, Nothing)
        End If
    End Sub
    '**************************************************************************************************************
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean
        ' The 1xx series mirrors the first section's checks. This one applies the 1 to 999 V range
        ' of KontrolaInputBox1 to InputBox101.
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            If CDbl(RN) < 1 Or CDbl(RN) > 999 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Same handler pattern, bound to InputBox101 through its Handles clause.
    ''' </summary>
    Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputBox101(InputBox101.TextBox.Text, strChyba) Then
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, strChyba)
            InputBox101.TextBox.Focus()
        Else
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Also 1 to 999 V inclusive with an empty text allowed, matching KontrolaInputBox2.
    ''' </summary>
    Private Function KontrolaInputBox102(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            If CDbl(RN) < 1 Or CDbl(RN) > 999 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sets or clears InputBox102's error from KontrolaInputBox102 and refocuses its text box on
    ''' failure.
    ''' </summary>
    Private Sub InputBox102_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputBox102(InputBox102.TextBox.Text, strChyba) Then
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, strChyba)
            InputBox102.TextBox.Focus()
        Else
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same unit scaling as KontrolaInputbox3, but reads InputBox103's own combo and text
    ''' box. At index 0, 1 passes as 0.001, while 100 at another index fails.
    ''' </summary>
    Private Function KontrolaInputBox103(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            ' The index-0 test reads this box's combo at the moment of validation, so changing the
            ' unit can change the verdict on the same text.
            If InputBox103.JednotkaCombo.SelectedIndex = 0 Then
                RN = CStr(CDbl(InputBox103.TextBox.Text) / 1000)
            End If

            If CDbl(RN) < 0.001 Or CDbl(RN) > 99 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; " & "99 A"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; " & "99 A"
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Pairs InputBox103 with its scaled current check.
    ''' </summary>
    Private Sub InputBox103_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox103.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputBox103(InputBox103.TextBox.Text, strChyba) Then
            InputBox103.ErrorProvider.SetError(InputBox103.TextBox, strChyba)
            InputBox103.TextBox.Focus()
        Else
            InputBox103.ErrorProvider.SetError(InputBox103.TextBox, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Applies the 40 to 100 % rule to InputBox104, with an empty text accepted.
    ''' </summary>
    Private Function KontrolaInputBox104(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            If CDbl(RN) < 40 Or CDbl(RN) > 100 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; " & "100 %"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; " & "100 %"
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Sets or clears InputBox104's error and returns focus on failure.
    ''' </summary>
    Private Sub InputBox104_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox104.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputBox104(InputBox104.TextBox.Text, strChyba) Then
            InputBox104.ErrorProvider.SetError(InputBox104.TextBox, strChyba)
            InputBox104.TextBox.Focus()
        Else
            InputBox104.ErrorProvider.SetError(InputBox104.TextBox, Nothing)
        End If
    End Sub
    '**************************************************************************************************************
    Private Function KontrolaInputBox201(ByVal RN As String, ByRef StrError As String) As Boolean
        ' Applies the 1 to 999 V rule of KontrolaInputBox1 to InputBox201. A non-numeric entry
        ' gets the same range message.
        Dim Prefix As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            If CDbl(RN) < 1 Or CDbl(RN) > 999 Then
                StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
                Return False
            End If
        Catch
            StrError = Translate(Prefix & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; " & "999 V"
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sets or clears InputBox201's error from KontrolaInputBox201, moving focus back to its text
    ''' box when the value fails.
    ''' </summary>
    Private Sub InputBox201_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox201.Validating
        Dim strChyba As String = Nothing
        If Not KontrolaInputBox201(InputBox201.TextBox.Text, strChyba) Then
            InputBox201.ErrorProvider.SetError(InputBox201.TextBox, strChyba)
            InputBox201.TextBox.Focus()
        Else
            InputBox201.ErrorProvider.SetError(InputBox201.TextBox, Nothing)
        End If
    End Sub
    '**************************************************************************************************************


#End Region

End Class
