' Routes the main MDI window's menu and toolbar commands to the active child form, the clipboard,
' external programs and saved settings. Print, preview, clear and calculate reach the child
' through late-bound calls, so any child form can take part by offering a method of that name. A
' child without the method is passed over silently, and other failures go to StandardChyba.
' Toolbar handlers forward to the matching menu handler, so each command has one body. Print and
' preview are blocked while SW is 0, and the language items save a UI code and restart the
' application.
Partial Public Class MDIEasyElectro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The clicked item's text is shown, saved and then compared as a number. Texts 0 to 7 give a
    ''' format with that many decimals, so "3" yields "0.000". Any other number is still shown and
    ''' saved but leaves Desetiny unchanged.
    ''' </summary>
    Private Sub StatusDesetiny_DropDownItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusDesetiny.DropDownItemClicked
        StatusDesetiny.Text = e.ClickedItem.Text
        SaveSetting("Setting", "Desetiny", e.ClickedItem.Text)
        ' Comparing the text with an integer makes Visual Basic convert the text to a number
        ' before each test.
        If e.ClickedItem.Text = 0 Then
            Desetiny = "0"
        ElseIf e.ClickedItem.Text = 1 Then
            Desetiny = "0.0"
        ElseIf e.ClickedItem.Text = 2 Then
            Desetiny = "0.00"
        ElseIf e.ClickedItem.Text = 3 Then
            Desetiny = "0.000"
        ElseIf e.ClickedItem.Text = 4 Then
            Desetiny = "0.0000"
        ElseIf e.ClickedItem.Text = 5 Then
            Desetiny = "0.00000"
        ElseIf e.ClickedItem.Text = 6 Then
            Desetiny = "0.000000"
        ElseIf e.ClickedItem.Text = 7 Then
            Desetiny = "0.0000000"
        End If
    End Sub

    Private Sub mnuNahled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNahled.Click

        Dim sf As String = Language & "/MDI/"

        ' With SW at 0 both answers leave the handler. Yes first opens UrlReg through the shell's
        ' default handler.
        If SW = 0 Then
            If MessageBox.Show(Translate(sf & "Info02", "Funkce je dostupná pouze v aktivované verzi") & ". " & Translate(sf & "Info04", "Přejete si koupit aplikaci") & "?", AppProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Process.Start(UrlReg)
                Exit Sub
            Else
                Exit Sub
            End If
        End If

        Try
            ' This is a late-bound call. A child form without TiskNahled raises
            ' MissingMemberException, which is ignored. With no child open, the call on Nothing
            ' falls through to StandardChyba. The specific Catch must stay first, because the
            ' first matching Catch wins. Mono's preview leaves its own print controller on the page's
            ' document (a Friend member, which late binding does not see), and a later Tisk would
            ' print nothing: the document gets its own controller back.
            Dim Dokument As System.Drawing.Printing.PrintDocument = ActiveMdiChild.GetType().GetProperty("PrintDocument1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(ActiveMdiChild)
            ' The controller is read before the preview runs so it can be restored afterwards.
            Dim Ovladac As System.Drawing.Printing.PrintController = Dokument?.PrintController
            CObj(ActiveMdiChild).TiskNahled()
            If Dokument IsNot Nothing Then Dokument.PrintController = Ovladac
        Catch dne As System.MissingMemberException
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Each tick copies the current printer name into the tooltip. A printer chosen in PrintDialog1
    ''' therefore shows up by the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        toolTisk.ToolTipText = PrintDialog1.PrinterSettings.PrinterName
    End Sub

    Private Sub mnuTisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTisk.Click
        Dim sf As String = Language & "/MDI/"

        If SW = 0 Then
            If MessageBox.Show(Translate(sf & "Info02", "Funkce je dostupná pouze v aktivované verzi") & ". " & Translate(sf & "Info04", "Přejete si koupit aktivační klíč") & "?", AppProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Process.Start(UrlReg)
                Exit Sub
            Else
                Exit Sub
            End If
        End If

        Try
            ' This uses the same late-bound pattern as preview. A child that lacks TiskMenu is
            ' ignored, and having no child open ends in StandardChyba.
            CObj(ActiveMdiChild).TiskMenu()
        Catch dne As System.MissingMemberException
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    Private Sub ToolNahled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolNahled.Click
        ' Preview from the toolbar runs the menu handler, including its SW check.
        mnuNahled_Click(sender, e)
    End Sub

    Private Sub cmdCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCls.Click
        Try
            CObj(ActiveMdiChild).Smazat()
        Catch dne As System.MissingMemberException
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    Private Sub cmdCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal.Click
        ' Focus moves to the button before Vypocet runs, which takes it off the child's input
        ' control first.
        cmdCal.Focus()
        Try
            CObj(ActiveMdiChild).Vypocet()
        Catch dne As System.MissingMemberException
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    Private Sub MDIEasyElectro_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' The child is refreshed after each resize of the main window. Every exception is
            ' discarded here, including the one raised when no child is open.
            CObj(ActiveMdiChild).refresh()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuKopirovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKopirovat.Click

        ' frm is typed as Object so that ActiveControl.TextBox binds at run time. Copy works only
        ' when the child's focused control has a TextBox member, and any other case ends silently
        ' in the empty Catch.
        Dim frm As Object

        Try
            frm = ActiveMdiChild
            My.Computer.Clipboard.Clear()
            ' The clipboard is cleared before SetText. SetText rejects an empty string, so copying
            ' with nothing selected leaves the clipboard empty rather than holding its old text.
            My.Computer.Clipboard.SetText(frm.ActiveControl.TextBox.SelectedText)
        Catch : End Try

    End Sub

    Private Sub mnuVyjmout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVyjmout.Click
        Dim frm As Object

        Try
            frm = ActiveMdiChild
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetText(frm.ActiveControl.Textbox.SelectedText)
            ' The selection is removed only after SetText succeeds. If the copy throws, the text
            ' box keeps its content.
            frm.ActiveControl.Textbox.SelectedText = Nothing
        Catch : End Try

    End Sub

    Private Sub mnuVlozit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVlozit.Click
        Dim frm As Object

        Try
            frm = ActiveMdiChild
            If My.Computer.Clipboard.ContainsText() = True Then
                ' Paste replaces the whole text instead of inserting at the caret. For example,
                ' pasting "12" into a box holding "5" leaves "12" with the caret at position 2.
                frm.ActiveControl.Textbox.text = My.Computer.Clipboard.GetText()
                frm.ActiveControl.Textbox.SelectionStart = Len(frm.ActiveControl.Textbox.text)
            End If
        Catch : End Try
    End Sub

    Private Sub toolHledat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolHledat.Click
        mnuHledat_Click(sender, e)
    End Sub

    Private Sub mnuHledat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHledat.Click
        ' Search selects the second child of the fifth top-level node. This relies on the tree
        ' keeping that layout, because there is no Try here.
        TreeView1.SelectedNode = TreeView1.Nodes(4).Nodes(1)
    End Sub

    Private Sub toolKalkulacka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolKalkulacka.Click
        mnuKalkulacka_Click(sender, e)
    End Sub

    Private Sub mnuKalkulacka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKalkulacka.Click
        Try
            ' A failure to start the calculator is ignored.
            Process.Start("calc.exe")
        Catch
        End Try
    End Sub

    Private Sub mnuLngCz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLngCz.Click
        ' lng is built from the current Language before it is changed, so the restart notice is
        ' looked up under the old language's key path.
        Dim lng As String = Language & "/MDI/"
        Dim UI As String = ReadSetting("", "UI")
        ' Only the first two characters of the stored UI value are compared. A value such as
        ' "cs-CZ" counts as Czech and nothing happens, while an empty value lets the switch go
        ' ahead.
        If Mid(UI, 1, 2) <> "cs" Then
            ' AppPath is joined directly to the relative path, so it must already end with a
            ' separator.
            LangFile = AppPath & "Languages\Czech.lng"
            Language = "Česky"
            SaveSetting("", "UI", "cs")
            MessageBox.Show(Translate(lng & "Info01", "Chcete-li použít změny, je nutné restartovat aplikaci") & ".", AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RestartApp()
        End If
    End Sub

    Private Sub mnuLngEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLngEn.Click
        Dim lng As String = Language & "/MDI/"
        Dim UI As String = ReadSetting("", "UI")
        ' This works like the Czech item: a stored value starting with "en" leaves everything
        ' unchanged, and anything else saves "en" and restarts.
        If Mid(UI, 1, 2) <> "en" Then
            LangFile = AppPath & "Languages\English.lng"
            Language = "English"
            SaveSetting("", "UI", "en")
            MessageBox.Show(Translate(lng & "Info01", "To apply the changes, is necessary to restart the application") & ".", AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RestartApp()
        End If
    End Sub

    Private Sub toolKopirovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolKopirovat.Click
        mnuKopirovat_Click(sender, e)
    End Sub

    Private Sub toolVyjmout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolVyjmout.Click
        mnuVyjmout_Click(sender, e)
    End Sub

    Private Sub toolVlozit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolVlozit.Click
        mnuVlozit_Click(sender, e)
    End Sub

    Private Sub mnuRegistrace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegistrace.Click
        ' Opens the registration address without the SW check, so it is available in any state.
        Process.Start(UrlReg)
    End Sub

    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        Aktivace.ShowDialog()
    End Sub

    Private Sub mnuOaplikaci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOaplikaci.Click
        OAplikaci.ShowDialog()
    End Sub

    Private Sub toolNapoveda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNapoveda.Click
        mnuObsah_Click(sender, e)
    End Sub

    Private Sub mnuObsah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuObsah.Click
        ' The help file is opened by the shell from the application folder.
        Process.Start(AppPath & "EEHelp.chm")
    End Sub

    Private Sub mnuAktualizace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAktualizace.Click
        Aktualizace.ShowDialog()
    End Sub

    Private Sub mnuTransTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransTool.Click
        Try
            ' A missing or failing translator executable is ignored.
            Process.Start(AppPath & "EasyTranslator.exe")
        Catch
        End Try
    End Sub

    Private Sub mnuLngSk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLngSk.Click
        Dim lng As String = Language & "/MDI/"
        Dim UI As String = ReadSetting("", "UI")
        ' This follows the same steps as the Czech and English items, with the key "sk".
        If Mid(UI, 1, 2) <> "sk" Then
            LangFile = AppPath & "Languages\Slovak.lng"
            Language = "Slovensky"
            SaveSetting("", "UI", "sk")
            MessageBox.Show(Translate(lng & "Info01", "Ak chcete použiť zmeny, je potrebné reštartovať aplikáciu") & ".", AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RestartApp()
        End If
    End Sub

End Class
