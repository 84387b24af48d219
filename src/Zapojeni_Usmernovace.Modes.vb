' Relabels two input boxes on each tab of the form to match a pair of radio buttons, and records
' the chosen button in settings. RadioChanged works only on the tab that is currently selected: it
' clears results, swaps the two labels and saves the choice. RadioSet applies the same label rule
' to all four tabs at once, without clearing results or saving anything. The labels follow one
' rule on every tab: the box ending in 5 shows the checked button's text, and the box ending in 2
' shows the other button's text. Each tab stores its choice under its own key: Action, Action2,
' Action3 or Action4.
Partial Public Class Zapojeni_Usmernovace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls SmazatVysledky before anything else, so every radio change goes through it before the
    ''' labels are swapped.
    ''' </summary>
    Private Sub RadioChanged()
        SmazatVysledky()
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ' Example: if RadioButton1 is checked, InputBox5 shows RadioButton1's text, InputBox2
            ' shows RadioButton2's text, and "1" is saved under Action; otherwise the two texts
            ' swap places and "2" is saved.
            If RadioButton1.Checked = True Then
                InputBox2.Popis.Text = RadioButton2.Text
                InputBox5.Popis.Text = RadioButton1.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action", "1")
            Else
                InputBox2.Popis.Text = RadioButton1.Text
                InputBox5.Popis.Text = RadioButton2.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action", "2")
            End If
        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            If RadioButton101.Checked = True Then
                InputBox102.Popis.Text = RadioButton102.Text
                InputBox105.Popis.Text = RadioButton101.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action2", "1")
            Else
                InputBox102.Popis.Text = RadioButton101.Text
                InputBox105.Popis.Text = RadioButton102.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action2", "2")
            End If
        ElseIf TabControl1.SelectedTab.Name = "TabPage3" Then
            If RadioButton201.Checked = True Then
                InputBox202.Popis.Text = RadioButton202.Text
                InputBox205.Popis.Text = RadioButton201.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action3", "1")
            Else
                InputBox202.Popis.Text = RadioButton201.Text
                InputBox205.Popis.Text = RadioButton202.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action3", "2")
            End If
        Else
            If RadioButton301.Checked = True Then
                InputBox302.Popis.Text = RadioButton302.Text
                InputBox305.Popis.Text = RadioButton301.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action4", "1")
            Else
                InputBox302.Popis.Text = RadioButton301.Text
                InputBox305.Popis.Text = RadioButton302.Text
                Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "Action4", "2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the labels of all four groups whatever tab is selected, using each group's current
    ''' Checked state.
    ''' </summary>
    Private Sub RadioSet()
        If RadioButton1.Checked = True Then
            InputBox2.Popis.Text = RadioButton2.Text
            InputBox5.Popis.Text = RadioButton1.Text
        Else
            InputBox2.Popis.Text = RadioButton1.Text
            InputBox5.Popis.Text = RadioButton2.Text
        End If

        If RadioButton101.Checked = True Then
            InputBox102.Popis.Text = RadioButton102.Text
            InputBox105.Popis.Text = RadioButton101.Text
        Else
            InputBox102.Popis.Text = RadioButton101.Text
            InputBox105.Popis.Text = RadioButton102.Text
        End If

        If RadioButton201.Checked = True Then
            InputBox202.Popis.Text = RadioButton202.Text
            InputBox205.Popis.Text = RadioButton201.Text
        Else
            InputBox202.Popis.Text = RadioButton201.Text
            InputBox205.Popis.Text = RadioButton202.Text
        End If

        If RadioButton301.Checked = True Then
            InputBox302.Popis.Text = RadioButton302.Text
            InputBox305.Popis.Text = RadioButton301.Text
        Else
            InputBox302.Popis.Text = RadioButton301.Text
            InputBox305.Popis.Text = RadioButton302.Text
        End If
    End Sub

End Class
