Public Class Aktualizace

    'Perioda kontroly v poradi polozek ComboBox1; -1 = nikdy
    Dim Periody() As Integer = {1, 7, 30, -1}

    Private Sub Aktualizace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dir As String = Language & "/Aktualizace/"
        Me.Text = AppProductName & " - " & Translate(dir & "Title", "Aktualizace")
        Label1.Text = Translate(dir & "Label1", "Kontrolovat novou verzi") & ":"
        Label2.Text = Translate(dir & "Label2", "Proxy server (adresa:port)") & ":"
        CheckBox1.Text = Translate(dir & "CheckBox1", "Použít nastavení proxy serveru systému")
        Button1.Text = Translate(dir & "Button1", "Zkontrolovat nyní")
        Button2.Text = "OK"
        Button3.Text = Translate(dir & "Button3", "Storno")
        With ComboBox1.Items
            .Clear()
            .Add(Translate(dir & "Period1", "denně"))
            .Add(Translate(dir & "Period7", "týdně"))
            .Add(Translate(dir & "Period30", "měsíčně"))
            .Add(Translate(dir & "Period-1", "nikdy"))
        End With
        Dim Index As Integer = Array.IndexOf(Periody, CInt(Val(ReadSetting("", "CheckUpdatePeriod"))))
        If Index < 0 Then Index = 2
        ComboBox1.SelectedIndex = Index
        CheckBox1.Checked = (ReadSetting("", "IEProxyEnable") = "1")
        TextBox1.Text = ReadSetting("", "ProxyServer")
    End Sub

    Private Sub Ulozit()
        SaveSetting("", "CheckUpdatePeriod", CStr(Periody(ComboBox1.SelectedIndex)))
        SaveSetting("", "IEProxyEnable", IIf(CheckBox1.Checked, "1", "0"))
        SaveSetting("", "ProxyServer", Trim(TextBox1.Text))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Ulozit()
        CheckNewVersion(True)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Ulozit()
        Me.Close()
    End Sub

End Class
