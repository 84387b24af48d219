<Collection("Okno")>
Public Class Ostatni
    Inherits ZaAktivaci

    <Fact>
    Public Sub Otacky_50Hz_2_pary_polu_je_1500_za_minutu()
        Dim f As Ostatni_Otacky = Otevri("Node050")
        f.InputBox1.JednotkaCombo.SelectedIndex = 0
        Zadej(f.InputBox1, "50")
        Zadej(f.InputBox2, "2")
        Vypocti()
        Assert.Equal("1500", f.InputBox3.Vysledek.Text)
    End Sub

    <Fact>
    Public Sub Odstup_1mV_a_60dB_je_1V()
        Dim f As Ostatni_Odstup = Otevri("Node049")
        f.RadioButton1.Checked = True
        f.InputBox1.JednotkaCombo.SelectedIndex = 1
        Zadej(f.InputBox1, "1")
        Zadej(f.InputBox2, "60")
        Vypocti()
        Assert.Equal("1 V", Vysledek(f.InputBox3))
    End Sub

    <Fact>
    Public Sub Nabijeni_1000mAh_za_15h_proudem_100mA()
        Dim f As Ostatni_Baterie = Otevri("Node047")
        f.TabControl1.SelectTab(0)
        f.RadioButton1.Checked = True
        Zadej(f.InputBox1, "15")
        Zadej(f.InputBox2, "1000")
        Vypocti()
        Assert.Equal("100 mA", Vysledek(f.InputBox3))
        Assert.Equal("0.1", f.InputBox4.Vysledek.Text)
    End Sub

    <Fact>
    Public Sub Transformator_z_jadra_32mm()
        Dim f As Ostatni_Trafo = Otevri("Node051")
        f.TabControl1.SelectTab(0)
        f.RadioButton1.Checked = True
        Zadej(f.InputBox1, "32")
        Zadej(f.InputBox2, "12")
        Zadej(f.InputBox3, "90")
        Vypocti()
        Assert.Equal("76.441", f.InputBox7.Vysledek.Text)
        Assert.Equal("6.37 A", Vysledek(f.InputBox8))
        Assert.Equal("10.24", f.InputBox9.Vysledek.Text)
    End Sub

End Class

<Collection("Okno")>
Public Class Hledani
    Inherits ZaAktivaci

    Private Function Radky(ByVal List As ListView) As List(Of String)
        Return List.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
    End Function

    <Fact>
    Public Sub Automaticky_1k_z_rady_E12_najde_dvojice_blizko_1k()
        SaveSetting("Setting\Ostatni_Hledani", "Rada", "2")
        Dim f As Ostatni_Hledani = Otevri("Node052")
        f.TabControl1.SelectTab(0)
        f.InputBox1.JednotkaCombo.SelectedIndex = 1
        Zadej(f.InputBox1, "1")
        Vypocti()
        SaveSetting("Setting\Ostatni_Hledani", "Rada", "3")
        ' přesnost hledání je dána zadáním (1 kΩ: na desetiny kΩ), odchylka od zaokrouhlené hodnoty
        Assert.Contains("1.8 KΩ+2.2 KΩ|Paralelní kombinace|1 KΩ|0 %", Radky(f.List1))
        Assert.Contains("1.2 KΩ+4.7 KΩ|Paralelní kombinace|1 KΩ|0 %", Radky(f.List1))
        Assert.Contains("1.2 KΩ+1.2 KΩ|Paralelní kombinace|600 Ω|40 %", Radky(f.List1))
    End Sub

    ''' <summary>Ruční hledání sériové kombinace (Počet 0 = dva rezistory) z řady (Rada 3 = E24); vrátí řádky výsledku.</summary>
    Private Function Seriove(ByVal Hodnota As String, ByVal Rada As Integer, ByVal Pocet As Integer) As List(Of String)
        Dim f As Ostatni_Hledani = Otevri("Node052")
        f.TabControl1.SelectTab(1)
        f.InputBox101.JednotkaCombo.SelectedIndex = 0
        f.InputBox102.PopisVyber.SelectedIndex = 1
        f.InputBox103.PopisVyber.SelectedIndex = Rada
        f.InputBox104.PopisVyber.SelectedIndex = Pocet
        Zadej(f.InputBox101, Hodnota)
        Vypocti()
        Return Radky(f.List101)
    End Function

    ''' <summary>Sériové součty se zaokrouhlují na přesnost zadání jako paralelní: 1,1 + 2,2 je 3,3 (E24).</summary>
    <Fact>
    Public Sub Seriove_3_3_Ohm_najde_1_1_a_2_2()
        Assert.Contains("1.1 Ω+2.2 Ω|Sériová kombinace|3.3 Ω|0 %", Seriove("3.3", 3, 0))
    End Sub

    ''' <summary>3 Ω na celé ohmy: odchylky 0 až přes 10 %, seřazené podle hodnoty, od nejmenší.</summary>
    <Fact>
    Public Sub Vysledky_jsou_serazene_podle_odchylky_od_nejmensi()
        Dim Odchylky As List(Of Double) = Seriove("3", 3, 0).Select(Function(r) Double.Parse(r.Split("|"c)(3).Split(" "c)(0), Globalization.CultureInfo.InvariantCulture)).ToList()
        Assert.InRange(Odchylky.Max(), 10, 100)
        Assert.Equal(Odchylky.OrderBy(Function(o) o), Odchylky)
    End Sub

    <Fact>
    Public Sub Rucne_pet_rezistoru_seriove()
        Assert.Equal({"1 Ω+1 Ω+1 Ω+1 Ω+1 Ω|Sériová kombinace|5 Ω|0 %"}, Seriove("5", 0, 3).Take(1))
        Assert.False(CType(Otevri("Node052"), Ostatni_Hledani).Stop101.Enabled)
    End Sub

    <Fact>
    Public Sub Storno_ukonci_hledani_a_ponecha_nalezene()
        Dim f As Ostatni_Hledani = Otevri("Node052")
        f.TabControl1.SelectTab(0)
        f.InputBox1.JednotkaCombo.SelectedIndex = 1
        Zadej(f.InputBox1, "1")
        Dim Stisk As New Timer With {.Interval = 1500}
        Dim Cas As String = String.Empty
        AddHandler Stisk.Tick, Sub()
                                   Stisk.Stop()
                                   Cas = f.InputBox2.Popis.Text
                                   f.Stop1.PerformClick()
                               End Sub
        Stisk.Start()
        Vypocti()
        Assert.Matches("Zbývající čas: .*\d+ s$", Cas)
        Assert.False(f.Stop1.Enabled)
        Assert.InRange(f.List1.Items.Count, 1, 400)
    End Sub

End Class
