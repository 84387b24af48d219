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

End Class
