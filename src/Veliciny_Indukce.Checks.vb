' Configures the input rows of three inductance calculator tabs according to which radio button is
' checked in each, and checks the text typed into those rows against allowed ranges. RadioSet
' rewrites labels, unit captions, unit combos and row visibility for all three tabs in one call.
' For the first two tabs it also resizes the group boxes and places the picture beside them. Each
' KontrolaInputBoxN function reads the same radio buttons to choose its range, so a row is judged
' by the mode RadioSet last laid out. The matching Validating handler shows the returned message
' on the row's ErrorProvider or clears it.
Imports System.Math
Imports System.Resources

Partial Public Class Veliciny_Indukce
  Inherits System.Windows.Forms.Form

#Region " Common procedures "

#End Region

#Region " Indukcnost : 1 - Obenc + 2 - Valec "

#Region " RadioSet "

  ''' <summary>
  ''' Nacteni promennych a prepsani popisu vstupnich policek
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub RadioSet()

    ' Key prefix for this form's own texts; each Translate call gets this prefix plus an item
    ' name, and a Czech text as its second argument.
    Dim LL As String = Language & "/Veliciny_Indukce/"

    ' Smazat runs before any row is relabelled, so it acts on the layout of the previous mode.
    Smazat()

    ' In the first mode, InputBox1 takes the quantity named by RadioButton2, InputBox2 and
    ' InputBox3 take coil diameter and length, and InputBox5 shows the result named by
    ' RadioButton1.
    If RadioButton1.Checked Then 'Indukcnost <-- Prumer + Delka

      With InputBox1
        .Popis.Text = RadioButton2.Text

        .JednotkaCombo.Visible = False
        .Jednotka.Visible = False

      End With

      With InputBox2
        .Popis.Text = Translate(LL & "Item11", "Průměr cívky") & " [ d ]"

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      With InputBox3
        .Popis.Text = Translate(LL & "Item12", "Délka cívky") & " [ l ]"

        ' The second mode hides this TextBox and shows the insulation combo instead, so both must
        ' be switched back here or the length row stays a combo.
        .TextBox.Visible = True
        .PopisVyber.Visible = False
        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      ' With InputBox4 hidden, InputBox3 is the last visible input and the group box height below
      ' is measured to it.
      InputBox4.Visible = False

      InputBox5.Popis.Text = RadioButton1.Text
      InputBox5.Jednotka.Text = "pH"

      InputBox6.Visible = False

      ' Group box height is the bottom of the last input plus 10 pixels; e.g. InputBox3 at Top 100
      ' with Height 25 gives 135, and GroupBox3 then starts 5 pixels below GroupBox2.
      GroupBox2.Height = InputBox3.Top + InputBox3.Height + 10
      GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
      GroupBox3.Height = InputBox5.Top + InputBox5.Height + 10

      ' A picture taller than the input group sits at the top of GroupBox2, and GroupBox3 keeps
      ' GroupBox2's width so it does not run under the picture.
      If PictureBox1.Height > GroupBox2.Height Then 'Vodorovne menu

        PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, GroupBox2.Top + 5)
        GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox3.Width = GroupBox2.Width

      Else 'Svisle menu

        ' Centers the picture against GroupBox2; e.g. Top 10, group height 150, picture height 100
        ' gives 10 + 5 + 25 = 40. CInt rounds a .5 result to the nearest even integer.
        PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + ((GroupBox2.Height - PictureBox1.Height) / 2)))
        GroupBox3.Width = GroupBox1.Width
        GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

      End If

      ' Panel2 is sized to end 5 pixels below GroupBox3, so it follows whichever layout was chosen
      ' above.
      Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

    ElseIf RadioButton2.Checked Then

      With InputBox1
        .Popis.Text = RadioButton1.Text

        .JednotkaCombo.Visible = True
        .Jednotka.Visible = False
        ' Items are cleared before adding because RadioSet can run many times; SelectedIndex 0
        ' makes μH the default unit, which KontrolaInputBox1 relies on.
        .JednotkaCombo.Items.Clear()
        .JednotkaCombo.Items.Add("μH")
        .JednotkaCombo.Items.Add("mH")
        .JednotkaCombo.SelectedIndex = 0

      End With

      With InputBox2
        .Popis.Text = Translate(LL & "Item13", "Průměr vodiče")

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      With InputBox3
        .Popis.Text = Translate(LL & "Item14", "Typ izolace")

        ' With the TextBox hidden, the insulation type is picked from PopisVyber, and
        ' KontrolaInputBox3 only range-checks in the first mode.
        .TextBox.Visible = False
        .PopisVyber.Visible = True
        .PopisVyber.Items.Clear()
        .PopisVyber.Items.Add(Translate(LL & "Combo10301", "lak"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10302", "lak+hedvábí"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10303", "2x hedvábí"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10304", "bavlna"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10305", "2x bavlna"))
        .PopisVyber.SelectedIndex = 0

        .Jednotka.Visible = False

      End With

      ' InputBox4 is hidden by the first mode, so it must be made visible again here.
      With InputBox4
        .Visible = True
        .Popis.Text = Translate(LL & "Item11", "Průměr cívky") & " [ d ]"

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      InputBox5.Popis.Text = RadioButton2.Text
      ' The result row has no fixed unit in this mode.
      InputBox5.Jednotka.Text = String.Empty

      ' InputBox6 is the extra output row for coil length; the first mode hides it.
      InputBox6.Visible = True
      InputBox6.Popis.Text = Translate(LL & "Item12", "Délka cívky") & " [ l ]"
      InputBox6.Jednotka.Text = "mm"

      ' Heights now run to InputBox4 and InputBox6, the last rows visible in this mode.
      GroupBox2.Height = InputBox4.Top + InputBox4.Height + 10
      GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
      GroupBox3.Height = InputBox6.Top + InputBox6.Height + 10

      If PictureBox1.Height > GroupBox2.Height Then 'Vodorovne menu

        PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, GroupBox2.Top + 5)
        GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox3.Width = GroupBox2.Width

      Else 'Svisle menu

        PictureBox1.Location = New Point(GroupBox2.Left + GroupBox2.Width + 10, CInt(GroupBox2.Top + 5 + ((GroupBox2.Height - PictureBox1.Height) / 2)))
        GroupBox3.Width = GroupBox1.Width
        GroupBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

      End If

      Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

    End If

    ' The second tab repeats the first tab's pattern with its own controls. It adds a winding
    ' height row, so in this mode InputBox104 is the last input row.
    If RadioButton101.Checked Then

      With InputBox101
        .Popis.Text = RadioButton2.Text

        .JednotkaCombo.Visible = False
        .Jednotka.Visible = False

      End With

      With InputBox102
        .Popis.Text = Translate(LL & "Item11", "Průměr cívky") & " [ d ]"

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      With InputBox103
        .Popis.Text = Translate(LL & "Item12", "Délka cívky") & " [ l ]"

        .TextBox.Visible = True
        .PopisVyber.Visible = False
        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      With InputBox104
        ' Winding height appears as an input in this mode and as the output row InputBox107 in the
        ' other one.
        .Popis.Text = Translate(LL & "Item21", "Výška vinutí") & " [ v ]"

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      InputBox105.Visible = False

      ' InputBox106 is set visible explicitly here, unlike InputBox5 in the first tab.
      InputBox106.Visible = True
      InputBox106.Popis.Text = RadioButton101.Text
      InputBox106.Jednotka.Text = "pH"

      InputBox107.Visible = False

      ' Same sizing rule as the first tab: bottom of InputBox104 plus 10, and GroupBox103 placed 5
      ' pixels lower.
      GroupBox102.Height = InputBox104.Top + InputBox104.Height + 10
      GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
      GroupBox103.Height = InputBox106.Top + InputBox106.Height + 10

      If PictureBox101.Height > GroupBox102.Height Then 'Vodorovne menu

        PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, GroupBox102.Top + 5)
        GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox103.Width = GroupBox102.Width

      Else 'Svisle menu

        PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + ((GroupBox102.Height - PictureBox101.Height) / 2)))
        GroupBox103.Width = GroupBox101.Width
        GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

      End If

      Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5

    ElseIf RadioButton102.Checked Then

      With InputBox101
        .Popis.Text = RadioButton101.Text

        .JednotkaCombo.Visible = True
        .Jednotka.Visible = False
        .JednotkaCombo.Items.Clear()
        .JednotkaCombo.Items.Add("μH")
        .JednotkaCombo.Items.Add("mH")
        .JednotkaCombo.SelectedIndex = 0

      End With

      With InputBox102
        .Popis.Text = Translate(LL & "Item13", "Průměr vodiče")

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      With InputBox103
        .Popis.Text = Translate(LL & "Item14", "Typ izolace")

        .TextBox.Visible = False
        .PopisVyber.Visible = True
        .PopisVyber.Items.Clear()
        .PopisVyber.Items.Add(Translate(LL & "Combo10301", "lak"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10302", "lak+hedvábí"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10303", "2x hedvábí"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10304", "bavlna"))
        .PopisVyber.Items.Add(Translate(LL & "Combo10305", "2x bavlna"))
        .PopisVyber.SelectedIndex = 0

        .Jednotka.Visible = False

      End With

      With InputBox104
        .Popis.Text = Translate(LL & "Item11", "Průměr cívky") & " [ d ]"

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      ' InputBox105 becomes the coil length input; it is hidden in the other mode, so its
      ' visibility is restored here.
      With InputBox105
        .Visible = True
        .Popis.Text = Translate(LL & "Item12", "Délka cívky") & " [ l ]"

        .JednotkaCombo.Visible = False

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      InputBox106.Popis.Text = RadioButton102.Text
      InputBox106.Jednotka.Text = String.Empty

      InputBox107.Visible = True
      InputBox107.Popis.Text = Translate(LL & "Item21", "Výška vinutí") & " [ v ]"
      InputBox107.Jednotka.Text = "mm"

      ' InputBox105 and InputBox107 are the last rows in this mode, so the heights are measured to
      ' them.
      GroupBox102.Height = InputBox105.Top + InputBox105.Height + 10
      GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5
      GroupBox103.Height = InputBox107.Top + InputBox107.Height + 10

      If PictureBox101.Height > GroupBox102.Height Then 'Vodorovne menu

        PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, GroupBox102.Top + 5)
        GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox103.Width = GroupBox102.Width

      Else 'Svisle menu

        PictureBox101.Location = New Point(GroupBox102.Left + GroupBox102.Width + 10, CInt(GroupBox102.Top + 5 + ((GroupBox102.Height - PictureBox101.Height) / 2)))
        GroupBox103.Width = GroupBox101.Width
        GroupBox103.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

      End If

      Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5

    End If

    ' The third tab only changes labels and lists. Its group boxes and picture are not
    ' repositioned, so its layout is the same in both modes.
    If RadioButton201.Checked Then

      With InputBox201
        .Popis.Text = RadioButton2.Text

        .JednotkaCombo.Visible = False
        .Jednotka.Visible = False

      End With

      With InputBox202
        .Popis.Text = Translate(LL & "Item31", "Hrníčkové jádro")
        ' The pot core list is cleared and refilled with the same seven entries in both modes;
        ' index 0 is selected so a core is always chosen.
        .PopisVyber.Items.Clear()
        .PopisVyber.Items.Add("14x8 - H12")
        .PopisVyber.Items.Add("18x11 - H12")
        .PopisVyber.Items.Add("18x11 - H22")
        .PopisVyber.Items.Add("26x16 - H12")
        .PopisVyber.Items.Add("26x16 - H22")
        .PopisVyber.Items.Add("36x22 - H12")
        .PopisVyber.Items.Add("36x22 - H22")
        .PopisVyber.SelectedIndex = 0

        .JednotkaCombo.Visible = False
        .Jednotka.Visible = False

      End With

      With InputBox203
        .Popis.Text = Translate(LL & "Item32", "Vzduchová mezera")

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      InputBox204.Popis.Text = RadioButton201.Text
      InputBox204.Jednotka.Text = "pH"

    ElseIf RadioButton202.Checked Then

      With InputBox201
        .Popis.Text = RadioButton1.Text

        .JednotkaCombo.Visible = True
        .Jednotka.Visible = False
        .JednotkaCombo.Items.Clear()
        .JednotkaCombo.Items.Add("μH")
        .JednotkaCombo.Items.Add("mH")
        .JednotkaCombo.SelectedIndex = 0

      End With

      With InputBox202
        .Popis.Text = Translate(LL & "Item31", "Hrníčkové jádro")
        .PopisVyber.Items.Clear()
        .PopisVyber.Items.Add("14x8 - H12")
        .PopisVyber.Items.Add("18x11 - H12")
        .PopisVyber.Items.Add("18x11 - H22")
        .PopisVyber.Items.Add("26x16 - H12")
        .PopisVyber.Items.Add("26x16 - H22")
        .PopisVyber.Items.Add("36x22 - H12")
        .PopisVyber.Items.Add("36x22 - H22")
        .PopisVyber.SelectedIndex = 0

        .JednotkaCombo.Visible = False
        .Jednotka.Visible = False

      End With

      With InputBox203
        .Popis.Text = Translate(LL & "Item32", "Vzduchová mezera")

        .Jednotka.Visible = True
        .Jednotka.Text = "mm"

      End With

      InputBox204.Popis.Text = RadioButton202.Text
      InputBox204.Jednotka.Text = String.Empty

    End If

  End Sub

#End Region

#End Region

  ''' <summary>
  ''' Range check for InputBox1; the allowed range depends on the first tab's mode. It returns False
  ''' and fills StrError when the text is out of range or not a number.
  ''' </summary>
  Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean

    Dim L As String = Language & "/Global/"

    ' An empty field passes, so a row that has not been filled in yet is not flagged.
    If RN.Length = 0 Then

      Return True

    ElseIf RadioButton1.Checked Then

      Try
        ' CDbl throws on text that is not a number in the current culture; the Catch turns that
        ' into the same range message as an out-of-range value.
        If CDbl(RN) < 1 Or CDbl(RN) > 99999 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 1; 99999"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 1; 99999"
        Return False
      End Try

    Else 'Indukcnost

      Try

        ' The mH selection is converted to μH before the check; e.g. 5 mH becomes 5000 and passes,
        ' while 100 mH becomes 100000 and fails against 99000.
        If InputBox1.JednotkaCombo.SelectedIndex = 1 Then RN = CStr(CDbl(InputBox1.TextBox.Text) * 1000)

        ' The bounds are in μH: 1 μH up to 99000 μH, which is the 99 mH in the message.
        If CDbl(RN) < 1 Or CDbl(RN) > 99000 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
        Return False
      End Try

    End If

    Return True

  End Function

  ''' <summary>
  ''' The validation result is shown through the row's ErrorProvider, and the TextBox is focused
  ''' again when the check fails.
  ''' </summary>
  Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating

    Dim StrError As String = String.Empty

    If Not KontrolaInputBox1(InputBox1.TextBox.Text, StrError) Then

      InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
      InputBox1.TextBox.Focus()

    Else

      ' Passing Nothing removes a message left by an earlier failed check.
      InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)

    End If

  End Sub

  ''' <summary>
  ''' InputBox2 holds the coil diameter in the first mode and the wire diameter in the second, so
  ''' the range changes with the mode.
  ''' </summary>
  Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean

    Dim L As String = Language & "/Global/"

    If RN.Length = 0 Then

      Return True

    ElseIf RadioButton1.Checked Then

      Try
        If CDbl(RN) < 1 Or CDbl(RN) > 99 Then 'mm

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
        Return False
      End Try

    Else 'prumer vodice

      Try
        ' Wire diameter must lie between 0.04 mm and 2 mm inclusive; e.g. 0.03 fails and 2 passes.
        If CDbl(RN) < 0.04 Or CDbl(RN) > 2 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 0,04 mm; 2 mm"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 0,04 mm; 2 mm"
        Return False
      End Try

    End If

    Return True

  End Function

  Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating

    Dim StrError As String = String.Empty

    If Not KontrolaInputBox2(InputBox2.TextBox.Text, StrError) Then

      InputBox2.ErrorProvider.SetError(InputBox2.TextBox, StrError)
      InputBox2.TextBox.Focus()

    Else

      InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)

    End If

  End Sub

  ''' <summary>
  ''' Only the first mode checks InputBox3, because the second mode hides its TextBox and uses the
  ''' insulation combo.
  ''' </summary>
  Private Function KontrolaInputBox3(ByVal RN As String, ByRef StrError As String) As Boolean

    Dim L As String = Language & "/Global/"

    If RN.Length = 0 Then

      Return True

    ElseIf RadioButton1.Checked Then 'Delka civky

      Try
        If CDbl(RN) < 1 Or CDbl(RN) > 999 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 999 mm"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 999 mm"
        Return False
      End Try

    End If

    Return True

  End Function

  Private Sub InputBox3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox3.Validating

    Dim StrError As String = String.Empty

    If Not KontrolaInputBox3(InputBox3.TextBox.Text, StrError) Then

      InputBox3.ErrorProvider.SetError(InputBox3.TextBox, StrError)
      InputBox3.TextBox.Focus()

    Else

      InputBox3.ErrorProvider.SetError(InputBox3.TextBox, Nothing)

    End If

  End Sub

  ''' <summary>
  ''' InputBox4 is visible only when RadioButton1 is not checked, so the range check runs only in
  ''' that mode.
  ''' </summary>
  Private Function KontrolaInputBox4(ByVal RN As String, ByRef StrError As String) As Boolean

    Dim L As String = Language & "/Global/"

    If RN.Length = 0 Then

      Return True

    ElseIf Not RadioButton1.Checked Then 'Prumer civky

      Try
        If CDbl(RN) < 1 Or CDbl(RN) > 99 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
        Return False
      End Try

    End If

    Return True

  End Function

  Private Sub InputBox4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox4.Validating

    Dim StrError As String = String.Empty

    If Not KontrolaInputBox4(InputBox4.TextBox.Text, StrError) Then

      InputBox4.ErrorProvider.SetError(InputBox4.TextBox, StrError)
      InputBox4.TextBox.Focus()

    Else

      InputBox4.ErrorProvider.SetError(InputBox4.TextBox, Nothing)

    End If

  End Sub

  ''' <summary>
  ''' Same rules as KontrolaInputBox1, applied to the second tab, with RadioButton101 choosing the
  ''' range.
  ''' </summary>
  Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean

    Dim L As String = Language & "/Global/"

    If RN.Length = 0 Then

      Return True

    ElseIf RadioButton101.Checked Then

      Try
        If CDbl(RN) < 1 Or CDbl(RN) > 99999 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 1; 99999"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 1; 99999"
        Return False
      End Try

    Else 'Indukcnost

      Try

        ' Reads the combo of InputBox101, so the mH to μH conversion follows the unit chosen on
        ' the second tab.
        If InputBox101.JednotkaCombo.SelectedIndex = 1 Then RN = CStr(CDbl(InputBox101.TextBox.Text) * 1000)

        If CDbl(RN) < 1 Or CDbl(RN) > 99000 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
        Return False
      End Try

    End If

    Return True

  End Function

  Private Sub InputBox101_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating

    Dim StrError As String = String.Empty

    If Not KontrolaInputBox101(InputBox101.TextBox.Text, StrError) Then

      InputBox101.ErrorProvider.SetError(InputBox101.TextBox, StrError)
      InputBox101.TextBox.Focus()

    Else

      InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)

    End If

  End Sub

  ''' <summary>
  ''' Mirrors KontrolaInputBox2 for the second tab: 1 to 99 mm for coil diameter, 0.04 to 2 mm for
  ''' wire diameter.
  ''' </summary>
  Private Function KontrolaInputBox102(ByVal RN As String, ByRef StrError As String) As Boolean

    Dim L As String = Language & "/Global/"

    If RN.Length = 0 Then

      Return True

    ElseIf RadioButton101.Checked Then

      Try
        If CDbl(RN) < 1 Or CDbl(RN) > 99 Then 'mm

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
        Return False
      End Try

    Else 'prumer vodice

      Try
        If CDbl(RN) < 0.04 Or CDbl(RN) > 2 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 0,04 mm; 2 mm"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max)") & ": 0,04 mm; 2 mm"
        Return False
      End Try

    End If

    Return True

  End Function

  Private Sub InputBox102_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating

    Dim StrError As String = String.Empty

    If Not KontrolaInputBox102(InputBox102.TextBox.Text, StrError) Then

      InputBox102.ErrorProvider.SetError(InputBox102.TextBox, StrError)
      InputBox102.TextBox.Focus()

    Else

      InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Nothing)

    End If

  End Sub

  ''' <summary>
  ''' Mirrors KontrolaInputBox3 for the second tab. The length limit of 1 to 999 mm applies only
  ''' while RadioButton101 is checked, and every other case passes.
  ''' </summary>
  Private Function KontrolaInputBox103(ByVal RN As String, ByRef StrError As String) As Boolean

    Dim L As String = Language & "/Global/"

    If RN.Length = 0 Then

      Return True

    ElseIf RadioButton101.Checked Then 'Delka civky

      Try
        If CDbl(RN) < 1 Or CDbl(RN) > 999 Then

          StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 999 mm"
          Return False

        End If

      Catch
        StrError = Translate(L & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 999 mm"
        Return False
      End Try

    End If

    Return True

  End Function

End Class
