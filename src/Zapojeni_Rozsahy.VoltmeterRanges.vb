' Lets the user edit the form's list of ranges by removing the selected entries or clearing them
' all, then resizes the form to match. Each edit collapses the input box pairs and panels to fit
' the entries left, clears every result field and redraws through ShowPicture. PomocStara101 holds
' the last remaining entry's value in volts, or 0 when the list is empty. Both radio buttons pass
' control to RadioChanged.
Imports System.Windows.Forms

Partial Public Class Zapojeni_Rozsahy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the selected ranges, re-lays out the input boxes for the count left, re-reads the
    ''' last entry into PomocStara101, then clears the results and redraws.
    ''' </summary>
    Private Sub PicUber101_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUber101.Click

        Dim i As Integer
        Dim MM As String
        Dim JJ As String

        ' Any exception during removal is swallowed, so i counts only the items removed before it,
        ' and the handler goes on with whatever is left in the list.
        Try
            Dim lvi As ListViewItem
            Dim col As ListView.SelectedListViewItemCollection = ListView101.SelectedItems
            For Each lvi In col
                lvi.Remove()
                i = i + 1
            Next
        Catch ex As Exception
        End Try
        ' With no item removed, the layout, PomocStara101 and the results are left untouched.
        If i = 0 Then
            Return
        End If

        Cursor = Cursors.WaitCursor
        ' Each remaining entry keeps one pair of input boxes in order, starting with 104/105, so
        ' the pairs past the entry count are hidden here.
        If ListView101.Items.Count < 1 Then InputBox106.Visible = False : InputBox107.Visible = False
        If ListView101.Items.Count < 2 Then InputBox108.Visible = False : InputBox109.Visible = False
        If ListView101.Items.Count < 3 Then InputBox110.Visible = False : InputBox111.Visible = False
        If ListView101.Items.Count < 4 Then InputBox112.Visible = False : InputBox113.Visible = False
        ' The count picks how far GroupBox103 and Panel102 shrink. With more than four entries no
        ' case matches, so the layout and PomocStara101 keep their earlier values.
        Select Case ListView101.Items.Count
            Case Is = 0
                InputBox104.Visible = False
                InputBox105.Visible = False
                GroupBox103.Visible = False
                ' With no entries left, the panel collapses to just below GroupBox102 and the
                ' stored value resets to 0, as in PicSmaz101_Click.
                Panel102.Height = GroupBox102.Top + GroupBox102.Height + 5
                PomocStara101 = 0
            Case Is = 1
                InputBox106.Visible = False
                InputBox107.Visible = False
                GroupBox103.Height = InputBox105.Top + InputBox105.Height + 10
                Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
                Dim iLen As Integer
                ' Splits the last entry's text at its first space: the characters before it go
                ' into MM and the rest after it into JJ. For example, "500 mV" gives MM = "500"
                ' and JJ = "mV". If the text has no space, all of it goes into MM and JJ stays
                ' Nothing.
                iLen = Len(ListView101.Items(ListView101.Items.Count - 1).Text)
                ' i is reused as the character index here, because its removal count was already
                ' used by the check above.
                For i = 1 To iLen
                    If Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1) <> " " Then
                        MM = MM & Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1)
                    Else
                        JJ = Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i + 1, Len(ListView101.Items(ListView101.Items.Count - 1).Text) - i)
                        Exit For
                    End If
                Next
                ' A millivolt unit is scaled to volts ("500 mV" gives 0.5). Any other unit stores
                ' MM as is ("2 V" gives 2), with the string converted to a number implicitly.
                If JJ = "mV" Then
                    PomocStara101 = MM / 1000
                Else
                    PomocStara101 = MM
                End If
            Case Is = 2
                InputBox108.Visible = False
                InputBox109.Visible = False
                GroupBox103.Height = InputBox107.Top + InputBox107.Height + 10
                Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
                Dim iLen As Integer
                iLen = Len(ListView101.Items(ListView101.Items.Count - 1).Text)
                For i = 1 To iLen
                    If Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1) <> " " Then
                        MM = MM & Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1)
                    Else
                        JJ = Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i + 1, Len(ListView101.Items(ListView101.Items.Count - 1).Text) - i)
                        Exit For
                    End If
                Next
                If JJ = "mV" Then
                    PomocStara101 = MM / 1000
                Else
                    PomocStara101 = MM
                End If
            Case Is = 3
                InputBox110.Visible = False
                InputBox111.Visible = False
                GroupBox103.Height = InputBox109.Top + InputBox109.Height + 10
                Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
                Dim iLen As Integer
                iLen = Len(ListView101.Items(ListView101.Items.Count - 1).Text)
                For i = 1 To iLen
                    If Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1) <> " " Then
                        MM = MM & Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1)
                    Else
                        JJ = Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i + 1, Len(ListView101.Items(ListView101.Items.Count - 1).Text) - i)
                        Exit For
                    End If
                Next
                If JJ = "mV" Then
                    PomocStara101 = MM / 1000
                Else
                    PomocStara101 = MM
                End If
            Case Is = 4
                InputBox112.Visible = False
                InputBox113.Visible = False
                GroupBox103.Height = InputBox111.Top + InputBox111.Height + 10
                Panel102.Height = GroupBox103.Top + GroupBox103.Height + 5
                Dim iLen As Integer
                iLen = Len(ListView101.Items(ListView101.Items.Count - 1).Text)
                For i = 1 To iLen
                    If Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1) <> " " Then
                        MM = MM & Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i, 1)
                    Else
                        JJ = Mid(ListView101.Items(ListView101.Items.Count - 1).Text, i + 1, Len(ListView101.Items(ListView101.Items.Count - 1).Text) - i)
                        Exit For
                    End If
                Next
                If JJ = "mV" Then
                    PomocStara101 = MM / 1000
                Else
                    PomocStara101 = MM
                End If
        End Select
        ' All ten result fields are emptied because results worked out for the old list no longer
        ' apply once an entry is gone.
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
        ShowPicture()
        Cursor = Cursors.Default
        ' Returns the focus to the entry box so the user can type the next range at once.
        InputBox103.TextBox.Focus()
    End Sub

    ''' <summary>
    ''' Empties the whole list and puts the form back in its collapsed state, with every input pair
    ''' and GroupBox103 hidden, the results cleared and PomocStara101 reset to 0.
    ''' </summary>
    Private Sub PicSmaz101_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSmaz101.Click
        Try
            ' Any failure while clearing is ignored, and the reset below still runs.
            ListView101.Items.Clear()
        Catch wx As Exception
        End Try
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
        ShowPicture()
        ' The panel height is reset after ShowPicture and matches the empty-list layout set in
        ' PicUber101_Click.
        Panel102.Height = GroupBox102.Top + GroupBox102.Height + 5
        PomocStara101 = 0
        InputBox103.TextBox.Focus()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both buttons when the choice switches, once for the button losing
    ''' its check and once for the one gaining it. Acting only when the button becomes checked runs
    ''' RadioChanged once per switch.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then RadioChanged()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then RadioChanged()
    End Sub

End Class
