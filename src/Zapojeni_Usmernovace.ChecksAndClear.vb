' Checks values typed into a four-tab form and clears the fields of the current tab. Each
' Validating handler passes its box's text to the matching KontrolaInputBox function. That
' function returns True or False and fills in a translated range message through a ByRef string.
' The handler then shows the message on the box's ErrorProvider and calls Focus on it, or clears
' the marker. Smazat and SmazatVysledky choose the page by the selected tab's Name and empty
' either its inputs and results, or only its results.
Partial Public Class Zapojeni_Usmernovace
    Inherits System.Windows.Forms.Form

#Region "Kontrola InputBox"

    ''' <summary>
    ''' Accepts 1 to 999 inclusive. RN is a String, so the comparisons convert it to a number at run
    ''' time. For example, "1" and "999" pass, while "0" and "1000" fail. Text that cannot be
    ''' converted, such as "abc", throws into the Catch, which reports the same range message as an
    ''' out-of-range number.
    ''' </summary>
    Private Function KontrolaInputBox202(ByVal RN As String, ByRef StrError As String) As Boolean
        ' The lookup key is built from the current Language. Only "Info01" goes through Translate;
        ' the range and units after the colon are appended as fixed text.
        Dim Preklad As String = Language & "/Global/"

        ' Empty text returns before the Try and leaves StrError as the caller set it, so a blank
        ' box shows no error.
        If RN.Length = 0 Then Return True

        Try
            If RN < 1 Or RN > 999 Then
                StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return (False)
            End If
            Return (True)
        Catch
            StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' The handler never sets e.Cancel. On failure it sets the error text and calls Focus on the
    ''' text box. On success, passing Nothing to SetError removes any earlier marker.
    ''' </summary>
    Private Sub InputBox202_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox202.Validating

        Dim StrError As String = Nothing

        If KontrolaInputBox202(InputBox202.TextBox.Text, StrError) = False Then
            InputBox202.ErrorProvider.SetError(InputBox202.TextBox, StrError)
            InputBox202.TextBox.Focus()
        Else
            InputBox202.ErrorProvider.SetError(InputBox202.TextBox, Nothing)
        End If
    End Sub

    'OTO (A)
    Private Function KontrolaInputBox203(ByVal RN As String, ByRef StrError As String) As Boolean
        ' The same key prefix and Catch behaviour apply as in KontrolaInputBox202.
        Dim Preklad As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        Try
            ' When the unit combo is at index 0, the typed number is divided by 1000 and stored
            ' back into RN, so one pair of bounds covers both unit choices. For example, 500
            ' becomes 0.5 and passes, 1 becomes 0.001 and passes at the lower edge, and 100000
            ' becomes 100 and fails. The number is read from the control's own text, which is the
            ' same text the handler passes in.
            If InputBox203.JednotkaCombo.SelectedIndex = 0 Then RN = CDbl(InputBox203.TextBox.Text) / 1000

            ' After any division, the bounds are 0.001 and 99 inclusive, which matches the units
            ' named in the message. With any index other than 0, the number is checked as typed.
            If RN < 0.001 Or RN > 99 Then
                StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99 A"
                Return (False)
            End If
            Return (True)
        Catch
            StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99 A"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Marks InputBox203 the same way as InputBox202, and clears the marker when the value is empty
    ''' or in range.
    ''' </summary>
    Private Sub InputBox203_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox203.Validating

        Dim StrError As String = Nothing

        If KontrolaInputBox203(InputBox203.TextBox.Text, StrError) = False Then
            InputBox203.ErrorProvider.SetError(InputBox203.TextBox, StrError)
            InputBox203.TextBox.Focus()

        Else
            InputBox203.ErrorProvider.SetError(InputBox203.TextBox, Nothing)
        End If
    End Sub

    'Účinnost (8)
    Private Function KontrolaInputBox204(ByVal RN As String, ByRef StrError As String) As Boolean
        ' The same empty-text shortcut and Catch handling as the other checks apply.
        Dim Preklad As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        Try
            ' Accepts 40 to 100 inclusive. For example, 39 fails, while 40 and 100 pass.
            If RN < 40 Or RN > 100 Then
                StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
                Return (False)
            End If
            Return (True)
        Catch
            StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Marks or clears InputBox204 using the 40 to 100 check.
    ''' </summary>
    Private Sub InputBox204_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox204.Validating

        Dim StrError As String = Nothing

        If KontrolaInputBox204(InputBox204.TextBox.Text, StrError) = False Then
            InputBox204.ErrorProvider.SetError(InputBox204.TextBox, StrError)
            InputBox204.TextBox.Focus()
        Else
            InputBox204.ErrorProvider.SetError(InputBox204.TextBox, Nothing)
        End If
    End Sub

    'Výstupní stejnosměrné napětí
    Private Function KontrolaInputBox301(ByVal RN As String, ByRef StrError As String) As Boolean
        ' Uses the same 1 to 999 inclusive check and message as KontrolaInputBox202.
        Dim Preklad As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        Try
            If RN < 1 Or RN > 999 Then
                StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return (False)
            End If
            Return (True)
        Catch
            StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Marks or clears InputBox301 using the 1 to 999 check.
    ''' </summary>
    Private Sub InputBox301_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox301.Validating

        Dim StrError As String = Nothing

        If KontrolaInputBox301(InputBox301.TextBox.Text, StrError) = False Then
            InputBox301.ErrorProvider.SetError(InputBox301.TextBox, StrError)
            InputBox301.TextBox.Focus()

        Else
            InputBox301.ErrorProvider.SetError(InputBox301.TextBox, Nothing)
        End If
    End Sub

    'Střídavé napájecí napětí Un
    Private Function KontrolaInputBox302(ByVal RN As String, ByRef StrError As String) As Boolean
        ' Uses the same 1 to 999 inclusive check as KontrolaInputBox301.
        Dim Preklad As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        Try
            If RN < 1 Or RN > 999 Then
                StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return (False)
            End If
            Return (True)
        Catch
            StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Marks or clears InputBox302 using the 1 to 999 check.
    ''' </summary>
    Private Sub InputBox302_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox302.Validating

        Dim StrError As String = Nothing

        If KontrolaInputBox302(InputBox302.TextBox.Text, StrError) = False Then
            InputBox302.ErrorProvider.SetError(InputBox302.TextBox, StrError)
            InputBox302.TextBox.Focus()
        Else
            InputBox302.ErrorProvider.SetError(InputBox302.TextBox, Nothing)
        End If
    End Sub

    'Střídavý proud
    Private Function KontrolaInputBox303(ByVal RN As String, ByRef StrError As String) As Boolean
        ' Follows the same unit handling as KontrolaInputBox203, but reads InputBox303's combo and
        ' text.
        Dim Preklad As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        Try
            ' Index 0 divides by 1000 before the range test. For example, 250 becomes 0.25 and
            ' passes, while 0 stays 0 and fails.
            If InputBox303.JednotkaCombo.SelectedIndex = 0 Then RN = CDbl(InputBox303.TextBox.Text) / 1000

            If RN < 0.001 Or RN > 99 Then
                StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99 A"
                Return (False)
            End If
            Return (True)
        Catch
            StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 1 mA; 99 A"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Marks or clears InputBox303 using the 0.001 to 99 check.
    ''' </summary>
    Private Sub InputBox303_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox303.Validating

        Dim StrError As String = Nothing

        If KontrolaInputBox303(InputBox303.TextBox.Text, StrError) = False Then
            InputBox303.ErrorProvider.SetError(InputBox303.TextBox, StrError)
            InputBox303.TextBox.Focus()
        Else
            InputBox303.ErrorProvider.SetError(InputBox303.TextBox, Nothing)
        End If
    End Sub

    'Účinnost (8)
    Private Function KontrolaInputBox304(ByVal RN As String, ByRef StrError As String) As Boolean
        ' Uses the same 40 to 100 inclusive check as KontrolaInputBox204.
        Dim Preklad As String = Language & "/Global/"

        If RN.Length = 0 Then Return True

        Try
            If RN < 40 Or RN > 100 Then
                StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
                Return (False)
            End If
            Return (True)
        Catch
            StrError = Translate(Preklad & "Info01", "Povolená hodnota (Min;Max)") & ": 40 %; 100 %"
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Marks or clears InputBox304 using the 40 to 100 check.
    ''' </summary>
    Private Sub InputBox304_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox304.Validating

        Dim StrError As String = Nothing

        If KontrolaInputBox304(InputBox304.TextBox.Text, StrError) = False Then
            InputBox304.ErrorProvider.SetError(InputBox304.TextBox, StrError)
            InputBox304.TextBox.Focus()
        Else
            InputBox304.ErrorProvider.SetError(InputBox304.TextBox, Nothing)
        End If
    End Sub

#End Region

#Region "Akce po kliknuti na tlacitko Smazat pro vymazani vsech hodnot na strance"

    ''' <summary>
    ''' Empties the typed inputs and the seven result fields of whichever tab is selected.
    ''' </summary>
    Public Sub Smazat() 'Povolit metodu Smazat()

        ' The branch is chosen by comparing the tab's Name string. Any tab not named TabPage1,
        ' TabPage2 or TabPage3 falls to the last branch, which works on the 300-series boxes.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Focus is placed on the page's first box before anything is cleared.
            InputBox2.Focus()
            ' On this page, the TextBox of InputBox2 and InputBox3 and the Vysledek text of
            ' InputBox5 to InputBox11 are emptied.
            InputBox2.TextBox.Text = String.Empty
            InputBox3.TextBox.Text = String.Empty
            InputBox5.Vysledek.Text = String.Empty
            InputBox6.Vysledek.Text = String.Empty
            InputBox7.Vysledek.Text = String.Empty
            InputBox8.Vysledek.Text = String.Empty
            InputBox9.Vysledek.Text = String.Empty
            InputBox10.Vysledek.Text = String.Empty
            InputBox11.Vysledek.Text = String.Empty
            ' Focus goes to the panel and then back to the first box, so that box holds focus once
            ' the fields are empty.
            Panel2.Focus()
            InputBox2.Focus()

        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            InputBox101.Focus()
            ' Only InputBox102 and InputBox103 have their typed text cleared here; InputBox101 is
            ' only focused.
            InputBox102.TextBox.Text = String.Empty
            InputBox103.TextBox.Text = String.Empty
            InputBox105.Vysledek.Text = String.Empty
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty
            InputBox108.Vysledek.Text = String.Empty
            InputBox109.Vysledek.Text = String.Empty
            InputBox110.Vysledek.Text = String.Empty
            InputBox111.Vysledek.Text = String.Empty
            Panel102.Focus()
            InputBox101.Focus()

        ElseIf TabControl1.SelectedTab.Name = "TabPage3" Then
            InputBox201.Focus()
            ' Only InputBox202 and InputBox203 have their typed text cleared here. InputBox204
            ' keeps its value.
            InputBox202.TextBox.Text = String.Empty
            InputBox203.TextBox.Text = String.Empty
            InputBox205.Vysledek.Text = String.Empty
            InputBox206.Vysledek.Text = String.Empty
            InputBox207.Vysledek.Text = String.Empty
            InputBox208.Vysledek.Text = String.Empty
            InputBox209.Vysledek.Text = String.Empty
            InputBox210.Vysledek.Text = String.Empty
            InputBox211.Vysledek.Text = String.Empty
            Panel202.Focus()
            InputBox201.Focus()

        Else
            ' In the fallback branch, InputBox301 is only focused; its text stays. InputBox302 and
            ' InputBox303 are cleared.
            InputBox301.Focus()
            InputBox302.TextBox.Text = String.Empty
            InputBox303.TextBox.Text = String.Empty
            InputBox305.Vysledek.Text = String.Empty
            InputBox306.Vysledek.Text = String.Empty
            InputBox307.Vysledek.Text = String.Empty
            InputBox308.Vysledek.Text = String.Empty
            InputBox309.Vysledek.Text = String.Empty
            InputBox310.Vysledek.Text = String.Empty
            InputBox311.Vysledek.Text = String.Empty
            ' Focus moves to the panel and then back to InputBox301, as in the other branches.
            Panel302.Focus()
            InputBox301.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same tab dispatch and focus sequence as Smazat, but empties only the Vysledek
    ''' fields of boxes 5 to 11 in each series, so the typed inputs keep their values.
    ''' </summary>
    Public Sub SmazatVysledky()

        ' A tab with any other Name again falls through to the 300-series branch.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            InputBox2.Focus()
            InputBox5.Vysledek.Text = String.Empty
            InputBox6.Vysledek.Text = String.Empty
            InputBox7.Vysledek.Text = String.Empty
            InputBox8.Vysledek.Text = String.Empty
            InputBox9.Vysledek.Text = String.Empty
            InputBox10.Vysledek.Text = String.Empty
            InputBox11.Vysledek.Text = String.Empty
            Panel2.Focus()
            InputBox2.Focus()

        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            InputBox101.Focus()
            InputBox105.Vysledek.Text = String.Empty
            InputBox106.Vysledek.Text = String.Empty
            InputBox107.Vysledek.Text = String.Empty
            InputBox108.Vysledek.Text = String.Empty
            InputBox109.Vysledek.Text = String.Empty
            InputBox110.Vysledek.Text = String.Empty
            InputBox111.Vysledek.Text = String.Empty
            Panel102.Focus()
            InputBox101.Focus()

        ElseIf TabControl1.SelectedTab.Name = "TabPage3" Then
            InputBox201.Focus()
            InputBox205.Vysledek.Text = String.Empty
            InputBox206.Vysledek.Text = String.Empty
            InputBox207.Vysledek.Text = String.Empty
            InputBox208.Vysledek.Text = String.Empty
            InputBox209.Vysledek.Text = String.Empty
            InputBox210.Vysledek.Text = String.Empty
            InputBox211.Vysledek.Text = String.Empty
            Panel202.Focus()
            InputBox201.Focus()

        Else
            InputBox301.Focus()
            ' The results InputBox305 to InputBox311 are cleared, while InputBox302, InputBox303
            ' and InputBox304 keep their typed values.
            InputBox305.Vysledek.Text = String.Empty
            InputBox306.Vysledek.Text = String.Empty
            InputBox307.Vysledek.Text = String.Empty
            InputBox308.Vysledek.Text = String.Empty
            InputBox309.Vysledek.Text = String.Empty
            InputBox310.Vysledek.Text = String.Empty
            InputBox311.Vysledek.Text = String.Empty
            Panel302.Focus()
            InputBox301.Focus()
        End If
    End Sub

#End Region

End Class
