' Manages two lists of up to five measuring ranges, each strictly larger than the one before, and
' keeps the form layout matched to them. Adding a range reads the value in the input box and
' scales it by the selected unit. The range is accepted only if the scaled value exceeds the
' stored last value: PomocStara1 for the first list, PomocStara101 for the second. It is then
' appended as "value unit" text, the next pair of input boxes is shown, and the group box and
' panel grow to fit. Removing or clearing ranges hides the surplus boxes and rebuilds the stored
' last value from the remaining last item's text, or resets it to 0. Every change empties all
' result fields and redraws the schema through ShowPicture.
Partial Public Class Zapojeni_Rozsahy
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' Appends a range to the first list. The typed value is scaled by unit index: 0 divides by
    ''' 1000, 1 keeps it, 2 multiplies by 1000. So 500 with index 0 becomes 0.5, and 2 with index 2
    ''' becomes 2000. This is the same scale that PicUber1_Click later rebuilds from the unit text.
    ''' </summary>
    Private Sub PicPridej1_Click(sender As Object, e As EventArgs) Handles PicPridej1.Click
        Dim lang As String = EasyElectro.Language & "/Global/"
        Dim LangFile As String = EasyElectro.Language & "/Zapojeni_Rozsahy/"
        Dim NewValue As Double

        ' Five ranges is the cap because there are only five pairs of boxes, InputBox4 to
        ' InputBox13, so further clicks return without doing anything.
        If ListView1.Items.Count = 5 Then
            Exit Sub
        End If

        ' Moving focus off the text box before reading the error lets the box's validation run on
        ' its current text first.
        Panel1.Focus() 'check validiting

        If Not InputBox3.ErrorProvider.GetError(InputBox3.TextBox) = "" Then 'If is correct
            Exit Sub
        End If

        ' Empty text is rejected separately because it cannot be converted to a number below.
        If InputBox3.TextBox.Text = String.Empty Then
            Exit Sub
        End If

        ' The text is converted to Double implicitly, which relies on the two checks above having
        ' rejected unusable text.
        Select Case InputBox3.JednotkaCombo.SelectedIndex 'Calculate new value
            Case 0
                NewValue = InputBox3.TextBox.Text / 1000
            Case 1
                NewValue = InputBox3.TextBox.Text
            Case 2
                NewValue = InputBox3.TextBox.Text * 1000
        End Select

        ' Because the test is <=, ranges must strictly grow. With 10 mA stored as 10, entering 10
        ' mA again is refused, and the message quotes the text of the last list item.
        If NewValue <= PomocStara1 Then 'Check if is larger
            MessageBox.Show(Translate(LangFile & "Err01", "Hodnota nového rozsahu musí být větší než") & " " & ListView1.Items.Item(ListView1.Items.Count - 1).Text & ".",
                                      Translate(lang & "Err", "Chyba"),
                                      MessageBoxButtons.OK,
                                      MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The wait cursor covers the layout changes and redraw, and it is restored to the default
        ' at the end.
        Me.Cursor = Cursors.WaitCursor

        ' The item text is the typed text, one space, then the unit text. PicUber1_Click splits it
        ' at the first space, so this format has to be kept.
        ListView1.Items.Add(InputBox3.TextBox.Text & " " & InputBox3.JednotkaCombo.Text, 0) 'Add new item into list

        ' The index of the new item picks which pair to reveal: item 0 shows InputBox4/5, item 1
        ' shows InputBox6/7, up to item 4 with InputBox12/13. The group box is then stretched to
        ' 10 pixels below the lowest visible box. Only the first item also makes GroupBox3
        ' visible.
        Select Case ListView1.Items.Count - 1 'Unhide inputboxs
            Case 0
                InputBox4.Visible = True
                InputBox5.Visible = True
                GroupBox3.Height = InputBox5.Top + InputBox5.Height + 10
                GroupBox3.Visible = True
            Case 1
                InputBox6.Visible = True
                InputBox7.Visible = True
                GroupBox3.Height = InputBox7.Top + InputBox7.Height + 10
            Case 2
                InputBox8.Visible = True
                InputBox9.Visible = True
                GroupBox3.Height = InputBox9.Top + InputBox9.Height + 10
            Case 3
                InputBox10.Visible = True
                InputBox11.Visible = True
                GroupBox3.Height = InputBox11.Top + InputBox11.Height + 10
            Case 4
                InputBox12.Visible = True
                InputBox13.Visible = True
                GroupBox3.Height = InputBox13.Top + InputBox13.Height + 10
        End Select

        ' The panel is set to 5 pixels below the group box so that the revealed boxes fit inside
        ' it.
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5 'Resize panel

        InputBox3.TextBox.Text = String.Empty
        ' The threshold is stored only after every check has passed, so a rejected entry leaves
        ' the previous value in force.
        PomocStara1 = NewValue

        ' Results computed for the old set of ranges no longer apply, so every result field is
        ' emptied, including those of hidden boxes.
        InputBox4.Vysledek.Text = String.Empty 'Delete results
        InputBox5.Vysledek.Text = String.Empty
        InputBox6.Vysledek.Text = String.Empty
        InputBox7.Vysledek.Text = String.Empty
        InputBox8.Vysledek.Text = String.Empty
        InputBox9.Vysledek.Text = String.Empty
        InputBox10.Vysledek.Text = String.Empty
        InputBox11.Vysledek.Text = String.Empty
        InputBox12.Vysledek.Text = String.Empty
        InputBox13.Vysledek.Text = String.Empty

        ' The schema is redrawn after the list changes, so the drawing reflects the new number of
        ' ranges.
        ShowPicture() 'Draw schema

        Me.Cursor = Cursors.Default
        InputBox3.TextBox.Focus()
    End Sub

    ''' <summary>
    ''' Removes every selected range, then restores the layout and threshold from what remains.
    ''' Exceptions while removing are swallowed. Only the count of removed items decides whether the
    ''' rest of the handler runs.
    ''' </summary>
    Private Sub PicUber1_Click(sender As Object, e As EventArgs) Handles PicUber1.Click
        Dim Selected As Integer
        Dim x As Integer
        Dim NewValueT, NewValueN As String

        Try
            For Each SelectedRange As ListViewItem In ListView1.SelectedItems 'Remove ranges
                SelectedRange.Remove()
                Selected = Selected + 1
            Next
        Catch ex As Exception
        End Try

        If Selected = 0 Then 'If none selected, end
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Hides every pair whose range no longer exists, however many items were removed at once.
        ' The Select below then re-hides the pair just past the end and resizes the layout.
        If ListView1.Items.Count < 1 Then InputBox6.Visible = False : InputBox7.Visible = False
        If ListView1.Items.Count < 2 Then InputBox8.Visible = False : InputBox9.Visible = False
        If ListView1.Items.Count < 3 Then InputBox10.Visible = False : InputBox11.Visible = False
        If ListView1.Items.Count < 4 Then InputBox12.Visible = False : InputBox13.Visible = False

        ' Case 0 hides the whole group, shrinks the panel to just below GroupBox2 and resets the
        ' threshold to 0, so any positive value is accepted next. The other cases size the group
        ' box to its last remaining pair.
        Select Case ListView1.Items.Count 'Hide rest
            Case 0
                InputBox4.Visible = False
                InputBox5.Visible = False
                GroupBox3.Visible = False
                Panel2.Height = GroupBox2.Top + GroupBox2.Height + 5
                PomocStara1 = 0
            Case 1
                InputBox6.Visible = False
                InputBox7.Visible = False
                GroupBox3.Height = InputBox5.Top + InputBox5.Height + 10
                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
                ' Splits the last item's text at its first space. Characters before the space
                ' build NewValueN and the rest after it becomes NewValueT, so "2.5 mA" gives "2.5"
                ' and "mA".
                For x = 1 To Len(ListView1.Items(ListView1.Items.Count - 1).Text) 'Get new last range
                    If Not Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1) = " " Then
                        NewValueN = NewValueN + Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1)
                    Else
                        NewValueT = Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x + 1, (Len(ListView1.Items(ListView1.Items.Count - 1).Text) - x))
                        Exit For
                    End If
                Next
                ' The unit text maps back to the scale used when adding: "500 μA" gives 0.5, "2.5
                ' mA" gives 2.5, and any other unit multiplies by 1000, so "2 A" gives 2000.
                ' NewValueN is a string and is converted to a number implicitly here.
                If NewValueT = "μA" Then 'Calculate new value
                    PomocStara1 = NewValueN / 1000
                ElseIf NewValueT = "mA" Then
                    PomocStara1 = NewValueN
                Else
                    PomocStara1 = NewValueN * 1000
                End If
            ' Same steps as case 1, one pair further down. The threshold always comes from the
            ' last remaining item, whichever items were removed.
            Case 2
                InputBox8.Visible = False
                InputBox9.Visible = False
                GroupBox3.Height = InputBox7.Top + InputBox7.Height + 10
                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
                For x = 1 To Len(ListView1.Items(ListView1.Items.Count - 1).Text) 'Get new last range
                    If Not Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1) = " " Then
                        NewValueN = NewValueN + Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1)
                    Else
                        NewValueT = Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x + 1, (Len(ListView1.Items(ListView1.Items.Count - 1).Text) - x))
                        Exit For
                    End If
                Next
                If NewValueT = "μA" Then
                    PomocStara1 = NewValueN / 1000
                ElseIf NewValueT = "mA" Then 'Calculate new value
                    PomocStara1 = NewValueN
                Else
                    PomocStara1 = NewValueN * 1000
                End If
            ' Three ranges remain, so the group box ends below InputBox9, and the threshold is
            ' read from the third item.
            Case 3
                InputBox10.Visible = False
                InputBox11.Visible = False
                GroupBox3.Height = InputBox9.Top + InputBox9.Height + 10
                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
                For x = 1 To Len(ListView1.Items(ListView1.Items.Count - 1).Text) 'Get new last range
                    If Not Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1) = " " Then
                        NewValueN = NewValueN + Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1)
                    Else
                        NewValueT = Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x + 1, (Len(ListView1.Items(ListView1.Items.Count - 1).Text) - x))
                        Exit For
                    End If
                Next
                If NewValueT = "μA" Then
                    PomocStara1 = NewValueN / 1000
                ElseIf NewValueT = "mA" Then  'Calculate new value
                    PomocStara1 = NewValueN
                Else
                    PomocStara1 = NewValueN * 1000
                End If
            ' Four ranges remain, so only the fifth pair is hidden and the group box ends below
            ' InputBox11.
            Case 4
                InputBox12.Visible = False
                InputBox13.Visible = False
                GroupBox3.Height = InputBox11.Top + InputBox11.Height + 10
                Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
                For x = 1 To Len(ListView1.Items(ListView1.Items.Count - 1).Text) 'Get new last range
                    If Not Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1) = " " Then
                        NewValueN = NewValueN + Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x, 1)
                    Else
                        NewValueT = Mid(ListView1.Items(ListView1.Items.Count - 1).Text, x + 1, (Len(ListView1.Items(ListView1.Items.Count - 1).Text) - x))
                        Exit For
                    End If
                Next
                If NewValueT = "μA" Then
                    PomocStara1 = NewValueN / 1000
                ElseIf NewValueT = "mA" Then 'Calculate new value
                    PomocStara1 = NewValueN
                Else
                    PomocStara1 = NewValueN * 1000
                End If
        End Select

        ' Results tied to the removed ranges are no longer valid, so all result fields are
        ' cleared.
        InputBox4.Vysledek.Text = String.Empty 'Delete results
        InputBox5.Vysledek.Text = String.Empty
        InputBox6.Vysledek.Text = String.Empty
        InputBox7.Vysledek.Text = String.Empty
        InputBox8.Vysledek.Text = String.Empty
        InputBox9.Vysledek.Text = String.Empty
        InputBox10.Vysledek.Text = String.Empty
        InputBox11.Vysledek.Text = String.Empty
        InputBox12.Vysledek.Text = String.Empty
        InputBox13.Vysledek.Text = String.Empty

        ' The schema is redrawn from the reduced list.
        ShowPicture() 'Draw schema

        Me.Cursor = Cursors.Default
        InputBox3.TextBox.Focus()
    End Sub

    ''' <summary>
    ''' Empties the first list and returns the form to its starting layout. All ten boxes and the
    ''' group box are hidden, results are cleared, and the panel shrinks to just below GroupBox2.
    ''' The threshold goes back to 0, so the next range may be any positive value.
    ''' </summary>
    Private Sub PicSmaz1_Click(sender As Object, e As EventArgs) Handles PicSmaz1.Click
        Try
            ListView1.Items.Clear() 'Delete ranges
        Catch ex As Exception
        End Try

        GroupBox3.Visible = False 'Hide inputboxs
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

        InputBox4.Vysledek.Text = String.Empty 'Delete results
        InputBox5.Vysledek.Text = String.Empty
        InputBox6.Vysledek.Text = String.Empty
        InputBox7.Vysledek.Text = String.Empty
        InputBox8.Vysledek.Text = String.Empty
        InputBox9.Vysledek.Text = String.Empty
        InputBox10.Vysledek.Text = String.Empty
        InputBox11.Vysledek.Text = String.Empty
        InputBox12.Vysledek.Text = String.Empty
        InputBox13.Vysledek.Text = String.Empty

        ' Matches the panel height used when the last range is removed in PicUber1_Click.
        Panel2.Height = GroupBox2.Top + GroupBox2.Height + 5 'Resize panel
        PomocStara1 = 0 'Set value
        ShowPicture() 'Draw schema
        InputBox3.TextBox.Focus()
    End Sub

    ''' <summary>
    ''' Adds a range to the second list using the 100-numbered controls and PomocStara101. It
    ''' follows the same steps as PicPridej1_Click, but reads the validation error without first
    ''' moving focus. It converts only unit indexes 0 and 1; any other index leaves NewValue at its
    ''' default of 0.
    ''' </summary>
    Private Sub Pridat101_Click(sender As Object, e As EventArgs) Handles Pridat101.Click
        Dim lang As String = EasyElectro.Language & "/Global/"
        Dim LangFile As String = EasyElectro.Language & "/Zapojeni_Rozsahy/"
        Dim NewValue As Double

        If ListView101.Items.Count = 5 Then
            Exit Sub
        End If

        If Not InputBox103.ErrorProvider.GetError(InputBox103.TextBox) = "" Then 'If is correct
            Exit Sub
        End If

        If InputBox103.TextBox.Text = String.Empty Then
            Exit Sub
        End If

        Select Case InputBox103.JednotkaCombo.SelectedIndex 'Calculate new value
            Case 0
                NewValue = InputBox103.TextBox.Text / 1000
            Case 1
                NewValue = InputBox103.TextBox.Text
        End Select

        ' The same strict-growth rule as the first list, compared against the stored threshold of
        ' the second list.
        If NewValue <= PomocStara101 Then 'Check if is larger
            MessageBox.Show(Translate(LangFile & "Err01", "Hodnota nového rozsahu musí být větší než") & " " & ListView101.Items.Item(ListView101.Items.Count - 1).Text & ".",
                                      Translate(lang & "Err", "Chyba"),
                                      MessageBoxButtons.OK,
                                      MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Kept in the same "value unit" format as the first list, split at the first space.
        ListView101.Items.Add(InputBox103.TextBox.Text & " " & InputBox103.JednotkaCombo.Text, 0) 'Add new item into list

        ' The new item's index again picks the pair to reveal, from InputBox104/105 for item 0 up
        ' to InputBox112/113 for item 4, and the group box is stretched to 10 pixels below that
        ' pair.
        Select Case ListView101.Items.Count - 1 'Unhide inputboxs
            Case 0
                InputBox104.Visible = True
                InputBox105.Visible = True
                GroupBox103.Height = InputBox105.Top + InputBox105.Height + 10
                GroupBox103.Visible = True
            Case 1
                InputBox106.Visible = True
                InputBox107.Visible = True
                GroupBox103.Height = InputBox107.Top + InputBox107.Height + 10
            Case 2
                InputBox108.Visible = True
                InputBox109.Visible = True
                GroupBox103.Height = InputBox109.Top + InputBox109.Height + 10
            Case 3
                InputBox110.Visible = True
                InputBox111.Visible = True
                GroupBox103.Height = InputBox111.Top + InputBox111.Height + 10
            Case 4
                InputBox112.Visible = True
                InputBox113.Visible = True
                GroupBox103.Height = InputBox113.Top + InputBox113.Height + 10
        End Select

        ' The panel is set to 5 pixels below the group box so that the revealed boxes fit.
        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5 'Resize panel

        InputBox103.TextBox.Text = String.Empty
        ' Becomes the lower bound that the next range added to the second list must exceed.
        PomocStara101 = NewValue

        InputBox104.Vysledek.Text = String.Empty 'Delete results
        InputBox105.Vysledek.Text = String.Empty
        InputBox106.Vysledek.Text = String.Empty
        InputBox107.Vysledek.Text = String.Empty
        InputBox108.Vysledek.Text = String.Empty
        InputBox109.Vysledek.Text = String.Empty
        InputBox110.Vysledek.Text = String.Empty
        InputBox111.Vysledek.Text = String.Empty
        InputBox112.Vysledek.Text = String.Empty
        InputBox113.Vysledek.Text = String.Empty

        ShowPicture() 'Draw schema

        Me.Cursor = Cursors.Default
        InputBox103.TextBox.Focus()
    End Sub

    ''' <summary>
    ''' The same add logic as Pridat101_Click, but it first moves focus to Panel102 so validation
    ''' runs. It also handles a third unit index that multiplies by 1000, which gives the second
    ''' list the same scale as PicPridej1_Click.
    ''' </summary>
    Private Sub PicPridej101_Click(sender As Object, e As EventArgs) Handles PicPridej101.Click
        Dim lang As String = EasyElectro.Language & "/Global/"
        Dim LangFile As String = EasyElectro.Language & "/Zapojeni_Rozsahy/"
        Dim NewValue As Double

        If ListView101.Items.Count = 5 Then
            Exit Sub
        End If

        ' Moving focus off the text box lets its validation update the error before it is read.
        Panel102.Focus() 'check validiting

        If Not InputBox103.ErrorProvider.GetError(InputBox103.TextBox) = "" Then 'If is correct
            Exit Sub
        End If

        If InputBox103.TextBox.Text = String.Empty Then
            Exit Sub
        End If

        Select Case InputBox103.JednotkaCombo.SelectedIndex 'Calculate new value
            Case 0
                NewValue = InputBox103.TextBox.Text / 1000
            Case 1
                NewValue = InputBox103.TextBox.Text
            Case 2
                NewValue = InputBox103.TextBox.Text * 1000
        End Select

        ' A value equal to or below the last range is refused, and the message shows the current
        ' last item of the second list.
        If NewValue <= PomocStara101 Then 'Check if is larger
            MessageBox.Show(Translate(LangFile & "Err01", "Hodnota nového rozsahu musí být větší než") & " " & ListView101.Items.Item(ListView101.Items.Count - 1).Text & ".",
                                      Translate(lang & "Err", "Chyba"),
                                      MessageBoxButtons.OK,
                                      MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ListView101.Items.Add(InputBox103.TextBox.Text & " " & InputBox103.JednotkaCombo.Text, 0) 'Add new item into list

        Select Case ListView101.Items.Count - 1 'Unhide inputboxs
            Case 0
                InputBox104.Visible = True
                InputBox105.Visible = True
                GroupBox103.Height = InputBox105.Top + InputBox105.Height + 10
                GroupBox103.Visible = True
            Case 1
                InputBox106.Visible = True
                InputBox107.Visible = True
                GroupBox103.Height = InputBox107.Top + InputBox107.Height + 10
            Case 2
                InputBox108.Visible = True
                InputBox109.Visible = True
                GroupBox103.Height = InputBox109.Top + InputBox109.Height + 10
            Case 3
                InputBox110.Visible = True
                InputBox111.Visible = True
                GroupBox103.Height = InputBox111.Top + InputBox111.Height + 10
            Case 4
                InputBox112.Visible = True
                InputBox113.Visible = True
                GroupBox103.Height = InputBox113.Top + InputBox113.Height + 10
        End Select

        Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5 'Resize panel

        InputBox103.TextBox.Text = String.Empty
        ' Stored only after the range has been added, so a refused entry keeps the earlier
        ' threshold.
        PomocStara101 = NewValue

        ' All ten result fields of the second list are emptied, because they were computed for the
        ' previous ranges.
        InputBox104.Vysledek.Text = String.Empty 'Delete results
        InputBox105.Vysledek.Text = String.Empty
        InputBox106.Vysledek.Text = String.Empty
        InputBox107.Vysledek.Text = String.Empty
        InputBox108.Vysledek.Text = String.Empty
        InputBox109.Vysledek.Text = String.Empty
        InputBox110.Vysledek.Text = String.Empty
        InputBox111.Vysledek.Text = String.Empty
        InputBox112.Vysledek.Text = String.Empty
        InputBox113.Vysledek.Text = String.Empty

        ' Redraws the schema so it shows the second list's new range count.
        ShowPicture() 'Draw schema

        Me.Cursor = Cursors.Default
        InputBox103.TextBox.Focus()
    End Sub
#End Region

End Class
