' Checks the numeric inputs of the induction form and clears its fields. Each Validating handler
' passes its box's text to the matching Kontrola function, which returns False and fills the ByRef
' string with a translated range message. The handler then shows that message through the box's
' ErrorProvider and sends focus back to the box, or clears the error on success. Several limits
' depend on RadioButton101, RadioButton201 and the unit combo of InputBox201, so the same text can
' pass or fail as those controls change. Smazat empties the inputs and results of whichever tab is
' selected.
Imports System.ComponentModel

Partial Public Class Veliciny_Indukce
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler here follows the same pattern. RN starts as Nothing and is set by the check
    ''' only when it fails, so SetError gets a message on failure and Nothing on success. Passing
    ''' Nothing removes the error icon.
    ''' </summary>
    Private Sub InputBox103_Validating(sender As Object, e As CancelEventArgs) Handles InputBox103.Validating
        Dim RN As String

        If KontrolaInputBox103(InputBox103.TextBox.Text, RN) = False Then
            Me.InputBox103.ErrorProvider.SetError(InputBox103.TextBox, RN)
            Me.InputBox103.TextBox.Focus()
            Return
        Else
            Me.InputBox103.ErrorProvider.SetError(InputBox103.TextBox, Nothing)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Empty text counts as valid. Comparing the string RN with a number makes Visual Basic convert
    ''' it to Double at run time. Text that cannot be converted throws, and the Catch reports the
    ''' same range message as an out-of-range value.
    ''' </summary>
    Private Function KontrolaInputBox104(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim LangGlobal As String = Language & "/Global/"
        If RN.Length = 0 Then
            Return True
        Else
            ' The bounds are inclusive and depend on RadioButton101. When it is checked, 0.04 to
            ' 99 mm is allowed; otherwise 1 to 99 mm. For example, "0.5" passes only while the
            ' radio button is checked.
            If RadioButton101.Checked Then
                Try
                    If RN < 0.040 Or RN > 99 Then
                        StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 0,04 mm; 99 mm"
                        Return False
                    End If
                Catch err As Exception
                    StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 0,04 mm; 99 mm"
                    Return False
                End Try
            Else
                Try
                    If RN < 1 Or RN > 99 Then
                        StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
                        Return False
                    End If
                Catch err As Exception
                    StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 99 mm"
                    Return False
                End Try
            End If
            Return True
        End If

    End Function
    Private Sub InputBox104_Validating(sender As Object, e As CancelEventArgs) Handles InputBox104.Validating
        Dim RN As String

        If KontrolaInputBox104(InputBox104.TextBox.Text, RN) = False Then
            Me.InputBox104.ErrorProvider.SetError(InputBox104.TextBox, RN)
            Me.InputBox104.TextBox.Focus()
            Return
        Else
            Me.InputBox104.ErrorProvider.SetError(InputBox104.TextBox, Nothing)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Empty text is valid. The 1 to 999 mm range applies only when RadioButton101 is unchecked.
    ''' While it is checked, any non-empty text, numeric or not, is accepted, because no comparison
    ''' and so no conversion takes place.
    ''' </summary>
    Private Function KontrolaInputBox105(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim LangGlobal As String = Language & "/Global/"
        If RN.Length = 0 Then
            Return True
        Else
            If RadioButton101.Checked = False Then
                Try
                    If RN < 1 Or RN > 999 Then
                        StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 999 mm"
                        Return False
                    End If
                Catch err As Exception
                    StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 1 mm; 999 mm"
                    Return False
                End Try
            End If
            Return True
        End If
    End Function
    Private Sub InputBox105_Validating(sender As Object, e As CancelEventArgs) Handles InputBox105.Validating
        Dim RN As String

        If KontrolaInputBox105(InputBox105.TextBox.Text, RN) = False Then
            Me.InputBox105.ErrorProvider.SetError(InputBox105.TextBox, RN)
            Me.InputBox105.TextBox.Focus()
            Return
        Else
            Me.InputBox105.ErrorProvider.SetError(InputBox105.TextBox, Nothing)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Empty text is valid. With RadioButton201 checked, the value is a plain number from 1 to
    ''' 99999 with no unit.
    ''' </summary>
    Private Function KontrolaInputBox201(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim LangGlobal As String = Language & "/Global/"
        If RN.Length = 0 Then
            Return True
        Else
            If RadioButton201.Checked Then
                Try
                    If RN < 1 Or RN > 99999 Then
                        StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max)") & ": 1; 99999"
                        Return False
                    End If
                Catch err As Exception
                    StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max)") & ": 1; 99999"
                    Return False
                End Try
            Else
                Try
                    ' At combo index 1, the box's text is multiplied by 1000 before the range
                    ' test, so the 1 to 99000 bound reads as 1 μH to 99 mH. For example, "50"
                    ' becomes 50000 and passes, while "100" becomes 100000 and fails. This reads
                    ' InputBox201.TextBox.Text directly rather than the parameter, which is the
                    ' same text when called from InputBox201_Validating.
                    If Me.InputBox201.JednotkaCombo.SelectedIndex = 1 Then
                        RN = Me.InputBox201.TextBox.Text * 1000
                    End If
                    If RN < 1 Or RN > 99000 Then
                        StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
                        Return False
                    End If
                Catch err As Exception
                    StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 1 μH; 99 mH"
                    Return False
                End Try
            End If
            Return True
        End If
    End Function
    Private Sub InputBox201_Validating(sender As Object, e As CancelEventArgs) Handles InputBox201.Validating
        Dim RN As String

        If KontrolaInputBox201(InputBox201.TextBox.Text, RN) = False Then
            Me.InputBox201.ErrorProvider.SetError(InputBox201.TextBox, RN)
            Me.InputBox201.TextBox.Focus()
            Return
        Else
            Me.InputBox201.ErrorProvider.SetError(InputBox201.TextBox, Nothing)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Empty text is valid. The test is inclusive, so "0" and "2" both pass, and non-numeric text
    ''' is rejected by the Catch.
    ''' </summary>
    Private Function KontrolaInputBox203(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim LangGlobal As String = Language & "/Global/"
        If RN.Length = 0 Then
            Return True
        Else
            Try
                ' Values below 0 or above 2 are rejected here. The hint text gives 0 mm as the minimum.
                If RN < 0 Or RN > 2 Then
                    StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 0 mm; 2 mm"
                    Return False
                End If
            Catch err As Exception
                StrError = Translate(LangGlobal & "Info01", "Povolená hodnota (Min;Max") & ": 0 mm; 2 mm"
                Return False
            End Try
            Return True
        End If
    End Function
    Private Sub InputBox203_Validating(sender As Object, e As CancelEventArgs) Handles InputBox203.Validating
        Dim RN As String

        If KontrolaInputBox203(InputBox203.TextBox.Text, RN) = False Then
            Me.InputBox203.ErrorProvider.SetError(InputBox203.TextBox, RN)
            Me.InputBox203.TextBox.Focus()
            Return
        Else
            Me.InputBox203.ErrorProvider.SetError(InputBox203.TextBox, Nothing)
            Return
        End If
    End Sub
    ''' <summary>
    ''' Chooses the fields to clear by the selected tab's Name. Input boxes have their TextBox
    ''' emptied and result boxes their Vysledek. Any tab other than TabPage1 and TabPage2 falls into
    ''' the last branch.
    ''' </summary>
    Public Sub Smazat()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Focus moves to the first box before clearing. Leaving the previously focused box
            ' raises that box's Validating event.
            Me.InputBox1.Focus()
            Me.InputBox1.TextBox.Text = String.Empty
            Me.InputBox2.TextBox.Text = String.Empty
            Me.InputBox3.TextBox.Text = String.Empty
            Me.InputBox4.TextBox.Text = String.Empty
            Me.InputBox5.Vysledek.Text = String.Empty
            Me.InputBox6.Vysledek.Text = String.Empty
            ' After clearing, focus leaves for the panel and comes back, so the first box's
            ' Validating runs on the now-empty text, which passes. Focus ends on the first input
            ' of the tab.
            Panel2.Focus()
            Me.InputBox1.Focus()
        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            Me.InputBox101.Focus()
            Me.InputBox101.TextBox.Text = String.Empty
            Me.InputBox102.TextBox.Text = String.Empty
            Me.InputBox103.TextBox.Text = String.Empty
            Me.InputBox104.TextBox.Text = String.Empty
            Me.InputBox105.TextBox.Text = String.Empty
            Me.InputBox106.Vysledek.Text = String.Empty
            Me.InputBox107.Vysledek.Text = String.Empty
            ' This is the same panel round trip as on the first tab, ending with focus on
            ' InputBox101.
            Panel102.Focus()
            Me.InputBox101.Focus()
        Else
            ' This branch skips the panel round trip, so focus stays on InputBox201 from before
            ' its text was cleared.
            Me.InputBox201.Focus()
            Me.InputBox201.TextBox.Text = String.Empty
            Me.InputBox203.TextBox.Text = String.Empty
            Me.InputBox204.Vysledek.Text = String.Empty
        End If
    End Sub

End Class
