Imports System.IO

<Collection("Okno")>
Public Class HlavniOknoUlohy
    Inherits ZaAktivaci

    <Fact>
    Public Sub Smazat_vycisti_stranku()
        Dim f As Prevody_Prumer = Otevri("Node015")
        Zadej(f.InputBox1, "2")
        Vypocti()
        Assert.NotEqual("", f.InputBox2.Vysledek.Text)
        m.cmdCls.PerformClick()
        Assert.Equal("", f.InputBox1.TextBox.Text & f.InputBox2.Vysledek.Text)
    End Sub

    <Fact>
    Public Sub Kopirovat_vyjmout_a_vlozit_pres_schranku()
        Dim f As Prevody_Prumer = Otevri("Node015")
        f.InputBox1.TextBox.Focus()
        f.InputBox1.TextBox.Text = "4.5"
        f.InputBox1.TextBox.SelectAll()
        m.mnuKopirovat.PerformClick()
        Assert.Equal("4.5", My.Computer.Clipboard.GetText())
        m.mnuVyjmout.PerformClick()
        Assert.Equal("", f.InputBox1.TextBox.Text)
        m.mnuVlozit.PerformClick()
        Assert.Equal("4.5", f.InputBox1.TextBox.Text)
    End Sub

    <Fact>
    Public Sub Desetinna_mista_nastavi_format_a_nastaveni()
        m.StatusDesetiny.DropDownItems(3).PerformClick()
        Assert.Equal("0.000", Desetiny)
        Assert.Equal("3", m.StatusDesetiny.Text)
        Assert.Equal("3", ReadSetting("Setting", "Desetiny"))
    End Sub

    <Fact>
    Public Sub Nahled_a_tiskovy_dialog_dojdou_na_stranku()
        Dim f As Tabulky_Spektrum = Otevri("Node057")
        Dim Typy As New List(Of String)
        Odpovidat(DialogResult.Cancel, Sub(d) Typy.Add(d.GetType().Name))
        m.mnuNahled.PerformClick()
        m.mnuTisk.PerformClick()
        Assert.Equal(2, Typy.Count)
        Assert.Equal("PrintPreviewDialog", Typy(0))
        Assert.Contains("|Print|", Dialogy(1))
    End Sub

    <Fact>
    Public Sub O_aplikaci_ukaze_nazev_a_verzi()
        Dim Texty As String = String.Empty
        Odpovidat(DialogResult.OK, Sub(d) Texty = String.Join("|", d.Controls.OfType(Of Label)().OrderBy(Function(l) l.Top).Select(Function(l) l.Text)))
        m.mnuOaplikaci.PerformClick()
        Assert.Equal("EasyElectro|Verze: 2.0.0.0|http://www.solsara.example|easyelectro@solsara.example", Texty)
    End Sub

    <Fact>
    Public Sub Aktivace_odmitne_kazdy_klic()
        SW = 0
        Odpovidat(DialogResult.Cancel, Sub(d)
                                           If TypeOf d Is Aktivace Then
                                               CType(d, Aktivace).TextBox1.Text = "ABCDE-FGHIJ-KLMNO-PQRST"
                                               CType(d, Aktivace).Button1.PerformClick()
                                           End If
                                       End Sub)
        m.mnuImport.PerformClick()
        Assert.Contains(Dialogy, Function(d) d.Contains("Neplatný aktivační klíč"))
        Assert.Equal(0, CInt(SW))
        Assert.False(File.Exists(AppPath & "Licence.txt"))
    End Sub

    <Fact>
    Public Sub Hledat_rezistor_otevre_kombinace_rezistoru()
        m.toolHledat.PerformClick()
        Assert.IsType(Of Ostatni_Hledani)(m.ActiveMdiChild)
    End Sub

End Class

<Collection("Okno")>
Public Class Aktualizace_
    Inherits ZaAktivaci

    Private Function Kontrola(ByVal Verze As String, ByVal Port As Integer, ByVal Spustit As Boolean) As String
        Dim Slozka As String = Path.Combine(Path.GetTempPath(), "aktualizace" & Port)
        Directory.CreateDirectory(Slozka)
        File.WriteAllText(Path.Combine(Slozka, "CurrentVersion.dat"), Verze)
        Dim Server As Process = Nothing
        If Spustit Then
            Server = Process.Start(New ProcessStartInfo("update-server", Slozka & " " & Port) With {.UseShellExecute = False})
            Threading.Thread.Sleep(1500)
        End If
        Try
            SaveSetting("", "IEProxyEnable", "0")
            SaveSetting("", "CheckUpdatePeriod", "7")
            SaveSetting("", "ProxyServer", "127.0.0.1:" & Port)
            Odpovidat(DialogResult.No, Sub(d)
                                           If TypeOf d Is Aktualizace Then CType(d, Aktualizace).Button1.PerformClick()
                                       End Sub)
            m.mnuAktualizace.PerformClick()
            Return String.Join(vbLf, Dialogy)
        Finally
            If Server IsNot Nothing Then Server.Kill()
        End Try
    End Function

    <Fact>
    Public Sub Aktualni_verze()
        Assert.Contains("Tato verze EasyElectro je aktuální.", Kontrola("2.0.0.0x1", 18471, True))
    End Sub

    <Fact>
    Public Sub Nova_verze_nabidne_stazeni()
        Assert.Contains("Je dostupná nová verze aplikace EasyElectro 2.0.0.5" & vbCrLf & "Stáhnout instalační soubor http://www.solsara.example/files/easyelectro_2005_full.exe?", Kontrola("2.0.0.5x1", 18472, True))
    End Sub

    <Fact>
    Public Sub Kdyz_server_neodpovida()
        Assert.Contains("Nelze se připojit.", Kontrola("2.0.0.0x1", 18473, False))
    End Sub

End Class
