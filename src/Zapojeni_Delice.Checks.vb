' Validates the text of the form's numeric input boxes and clears the form's inputs and results.
' Each Kontrola function takes the box text and accepts an empty box. Otherwise it returns False,
' with a translated range message in StrError, when the value is out of range or not numeric. The
' matching Validating handler runs it when focus leaves the box, then sets or clears the box's
' ErrorProvider mark and returns focus to the box on failure. Some checks pick their rule from
' radio buttons, and resistance checks scale the text by the box's unit combo before comparing;
' Smazat empties the inputs and results of the selected tab.
Partial Public Class Zapojeni_Delice
    Inherits System.Windows.Forms.Form

#Region " Kontroly "

#Region "Ubytek"
    ''' <summary>
    ''' Resistance check. Unit combo index 1 scales the text by 1000 and index 2 by 1000000, while
    ''' index 0 uses it as is; the result must lie in 1 to 999000000. For example "2.5" with index 1
    ''' becomes 2500 and passes, while "0.5" with index 0 fails. The scaled number is stored back in
    ''' the string RN, so the comparison converts it to a number again.
    ''' </summary>
    Private Function KontrolaInputBox3(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim ThisParent As String = Language & "/Global/"

        ' An empty box counts as valid, so a cleared field raises no error.
        If RN.Length = 0 Then
            Return True
        End If

        ' Text that cannot be converted to a number throws inside the multiplication or the
        ' comparison and lands in the Catch, which returns the same range message.
        Try
            If InputBox3.JednotkaCombo.SelectedIndex = 1 Then
                ' The product is taken from InputBox3.TextBox.Text rather than from RN; the two
                ' are the same when the Validating handler passes that text.
                RN = InputBox3.TextBox.Text * 1000
            ElseIf InputBox3.JednotkaCombo.SelectedIndex = 2 Then
                RN = InputBox3.TextBox.Text * 1000000
            End If

            If RN < 1 Or RN > 999000000 Then
                StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                Return False
            End If
        Catch
            StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Runs when focus leaves InputBox3. On failure it shows the message beside the box and moves
    ''' focus back without setting e.Cancel; on success it removes any earlier mark.
    ''' </summary>
    Private Sub InputBox3_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox3.Validating
        Dim StrError As String
        If KontrolaInputBox3(InputBox3.TextBox.Text, StrError) = False Then
            InputBox3.ErrorProvider.SetError(InputBox3.TextBox, StrError)
            InputBox3.TextBox.Focus()
        Else
            InputBox3.ErrorProvider.SetError(InputBox3.TextBox, Nothing)
        End If
    End Sub
#End Region

#Region "Napajeci Napeti"
    ''' <summary>
    ''' Supply voltage check with no unit scaling: the text itself must lie in 1 to 99999 volts, so
    ''' "0.5" or "100000" fails.
    ''' </summary>
    Private Function KontrolaInputBox101(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim ThisParent As String = Language & "/Global/"

        If RN.Length = 0 Then
            Return True
        End If

        Try
            If RN < 1 Or RN > 99999 Then
                StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                Return False
            End If
        Catch
            StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Same pattern as the InputBox3 handler, applied to the supply voltage box.
    ''' </summary>
    Private Sub InputBox101_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox101.Validating
        Dim StrError As String
        If KontrolaInputBox101(InputBox101.TextBox.Text, StrError) = False Then
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, StrError)
            InputBox101.TextBox.Focus()
        Else
            InputBox101.ErrorProvider.SetError(InputBox101.TextBox, Nothing)
        End If
    End Sub
#End Region

#Region "Ubytek"
    ''' <summary>
    ''' The rule depends on the radio buttons. With RadioButton101 or RadioButton102 checked, the
    ''' box holds a resistance scaled by the unit combo as in KontrolaInputBox3. Otherwise it holds
    ''' a voltage checked unscaled against 1 to 99999.
    ''' </summary>
    Private Function KontrolaInputBox102(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim ThisParent As String = Language & "/Global/"

        If RN.Length = 0 Then
            Return True
        End If

        If RadioButton101.Checked = True Or RadioButton102.Checked = True Then
            Try
                If InputBox102.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox102.TextBox.Text * 1000
                ElseIf InputBox102.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox102.TextBox.Text * 1000000
                End If

                If RN < 1 Or RN > 999000000 Then
                    StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                    Return False
                End If
            Catch
                StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                Return False
            End Try
        Else
            ' Voltage branch: the unit combo is ignored here, so the same text can pass or fail
            ' depending only on which radio button is checked.
            Try
                If RN < 1 Or RN > 99999 Then
                    StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                    Return False
                End If
            Catch
                StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 99999 V"
                Return False
            End Try

        End If

        Return True
    End Function
    ''' <summary>
    ''' Same pattern as the InputBox3 handler, using the radio-dependent rule of
    ''' KontrolaInputBox102.
    ''' </summary>
    Private Sub InputBox102_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox102.Validating
        Dim StrError As String
        If KontrolaInputBox102(InputBox102.TextBox.Text, StrError) = False Then
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, StrError)
            InputBox102.TextBox.Focus()
        Else
            InputBox102.ErrorProvider.SetError(InputBox102.TextBox, Nothing)
        End If
    End Sub
#End Region

#Region "Zatezovaci odpor"
    ''' <summary>
    ''' Load resistance check with the same rule as KontrolaInputBox3: the value scaled by the unit
    ''' combo must lie in 1 to 999000000.
    ''' </summary>
    Private Function KontrolaInputBox103(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim ThisParent As String = Language & "/Global/"

        If RN.Length = 0 Then
            Return True
        End If

        Try
            If InputBox103.JednotkaCombo.SelectedIndex = 1 Then
                RN = InputBox103.TextBox.Text * 1000
            ElseIf InputBox103.JednotkaCombo.SelectedIndex = 2 Then
                RN = InputBox103.TextBox.Text * 1000000
            End If

            If RN < 1 Or RN > 999000000 Then
                StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                Return False
            End If
        Catch
            StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Same pattern as the InputBox3 handler, for the load resistance box.
    ''' </summary>
    Private Sub InputBox103_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox103.Validating
        Dim StrError As String
        If KontrolaInputBox103(InputBox103.TextBox.Text, StrError) = False Then
            InputBox103.ErrorProvider.SetError(InputBox103.TextBox, StrError)
            InputBox103.TextBox.Focus()
        Else
            InputBox103.ErrorProvider.SetError(InputBox103.TextBox, Nothing)
        End If
    End Sub
#End Region

#Region "Zatezovaci proud"
    ''' <summary>
    ''' With RadioButton105 checked, the box is read as a resistance and scaled like the other
    ''' resistance boxes. Otherwise it is read as a current that must end up in 0.001 to 99.
    ''' </summary>
    Private Function KontrolaInputBox104(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim ThisParent As String = Language & "/Global/"

        If RN.Length = 0 Then
            Return True
        End If

        If RadioButton105.Checked = True Then 'Ih
            Try
                If InputBox104.JednotkaCombo.SelectedIndex = 1 Then
                    RN = InputBox104.TextBox.Text * 1000
                ElseIf InputBox104.JednotkaCombo.SelectedIndex = 2 Then
                    RN = InputBox104.TextBox.Text * 1000000
                End If

                If RN < 1 Or RN > 999000000 Then
                    StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                    Return False
                End If
            Catch
                StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 Ω; 999 MΩ"
                Return False
            End Try
        Else 'Ic
            Try
                ' Only combo index 0 is converted, by 0.001. So "5" at index 0 becomes 0.005 and
                ' passes, while "0.5" becomes 0.0005 and fails. Any other index compares the text
                ' unscaled, so "100" there fails.
                If InputBox104.JednotkaCombo.SelectedIndex = 0 Then
                    RN = InputBox104.TextBox.Text * 0.001
                End If

                If RN < 0.001 Or RN > 99 Then
                    StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 99 A"
                    Return False
                End If
            Catch
                StrError = Translate(ThisParent & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 99 A"
                Return False
            End Try
        End If

        Return True
    End Function
    ''' <summary>
    ''' Same pattern as the InputBox3 handler, using the mode chosen by RadioButton105.
    ''' </summary>
    Private Sub InputBox104_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox104.Validating
        Dim StrError As String
        If KontrolaInputBox104(InputBox104.TextBox.Text, StrError) = False Then
            InputBox104.ErrorProvider.SetError(InputBox104.TextBox, StrError)
            InputBox104.TextBox.Focus()
        Else
            InputBox104.ErrorProvider.SetError(InputBox104.TextBox, Nothing)
        End If
    End Sub
#End Region


#End Region

#Region "Smazat"

    ''' <summary>
    ''' Clears the inputs and the Vysledek result fields of the selected tab only, chosen by the
    ''' tab's Name. Any tab other than TabPage1 clears the 101 to 107 boxes.
    ''' </summary>
    Public Sub Smazat()

        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Focus goes to the first input before the texts are emptied.
            InputBox1.Focus()
            InputBox1.TextBox.Text = String.Empty
            InputBox2.TextBox.Text = String.Empty
            InputBox3.TextBox.Text = String.Empty
            InputBox4.Vysledek.Text = String.Empty
            InputBox5.Vysledek.Text = String.Empty
            InputBox6.Vysledek.Text = String.Empty

            ' Focus is moved to the panel and then back, so it ends on the first input. An emptied
            ' box passes its check, so any Validating raised along the way clears that box's error
            ' mark rather than setting one.
            Panel2.Focus()
            InputBox1.Focus()
        Else
            InputBox101.Focus()
            InputBox101.TextBox.Text = String.Empty
            InputBox102.TextBox.Text = String.Empty
            InputBox103.TextBox.Text = String.Empty
            InputBox104.TextBox.Text = String.Empty
            InputBox105.Vysledek.Text = String.Empty
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty

            ' Same focus sequence for the second tab, ending on InputBox101.
            Panel102.Focus()
            InputBox101.Focus()
        End If


    End Sub
#End Region

End Class
