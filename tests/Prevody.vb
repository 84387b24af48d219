<Collection("Okno")>
Public Class Prevody
    Inherits ZaAktivaci

    <Fact>
    Public Sub Prumer_a_prurez_vodice()
        Dim f As Prevody_Prumer = Otevri("Node015")
        f.RadioButton2.Checked = True
        Zadej(f.InputBox1, "5.64")
        Vypocti()
        Assert.Equal("24.983", f.InputBox2.Vysledek.Text)
        f.RadioButton1.Checked = True
        Zadej(f.InputBox1, "25")
        Vypocti()
        Assert.Equal("5.642", f.InputBox2.Vysledek.Text)
    End Sub

    <Fact>
    Public Sub Prumer_mimo_rozsah_ukaze_chybu_a_nepocita()
        Dim f As Prevody_Prumer = Otevri("Node015")
        f.RadioButton2.Checked = True
        Zadej(f.InputBox1, "40")
        Assert.NotEqual("", f.InputBox1.ErrorProvider.GetError(f.InputBox1.TextBox))
        Vypocti()
        Assert.Equal("", f.InputBox2.Vysledek.Text)
        Assert.Contains(Dialogy, Function(d) d.Contains("Oprav všechny chyby"))
    End Sub

    <Fact>
    Public Sub Teplota_100C()
        Dim f As Prevody_Teplota = Otevri("Node017")
        f.CheckBox1.Checked = False
        Zadej(f.InputBox1, "100")
        Vypocti()
        Assert.Equal({"373.15", "671.67", "212", "80"}, {f.InputBox2.Vysledek.Text, f.InputBox3.Vysledek.Text, f.InputBox4.Vysledek.Text, f.InputBox5.Vysledek.Text})
    End Sub

    <Fact>
    Public Sub Stupen_kryti_IP54()
        Dim f As Prevody_IP = Otevri("Node016")
        f.InputBox1.PopisVyber.SelectedIndex = 5
        f.InputBox2.PopisVyber.SelectedIndex = 4
        Assert.Equal("IP 54", f.Label2.Text)
        Assert.Contains("chráněno před prachem", f.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub Rezistor_hneda_cerna_cervena_zlata_je_1k_5procent()
        Dim f As Prevody_BKRezistor = Otevri("Node020")
        f.TabControl1.SelectTab(0)
        For Each b As Button In {f.Button102, f.Button111, f.Button133, f.Button146}
            b.PerformClick()
        Next
        Assert.Equal("1 KΩ", Vysledek(f.InputBox101))
        Assert.Equal("J ±5%", f.InputBox102.Vysledek.Text)
        Assert.Equal("0.95 KΩ", Vysledek(f.InputBox103))
        Assert.Equal("1.05 KΩ", Vysledek(f.InputBox104))
    End Sub

    <Fact>
    Public Sub Civka_hneda_cerna_cervena_zlata()
        Dim f As Prevody_BKCivka = Otevri("Node058")
        f.TabControl1.SelectedTab = f.TabPage1
        For Each b As Button In {f.Button2, f.Button11, f.Button33, f.Button42}
            b.PerformClick()
        Next
        Assert.Equal("1 mH", Vysledek(f.InputBox1))
        Assert.Equal("±5%", f.InputBox2.Vysledek.Text)
        Assert.Equal("0.95 mH", Vysledek(f.InputBox3))
        Assert.Equal("1.05 mH", Vysledek(f.InputBox4))
    End Sub

    <Fact>
    Public Sub Kondenzator_Tesla()
        Dim f As Prevody_BKTesla = Otevri("Node019")
        f.cmd5.PerformClick()
        f.cmd15.PerformClick()
        Vypocti()
        Assert.Equal("1 pF", Vysledek(f.InputBox3))
        Assert.Equal("N047", f.InputBox4.Vysledek.Text)
    End Sub

    <Fact>
    Public Sub Tantal_zluta_bila_zelena_je_220nF_6_3V()
        Dim f As Prevody_BKTantal = Otevri("Node021")
        For Each b As Button In {f.cmd12, f.cmd18, f.cmd22, f.cmd5}
            b.PerformClick()
        Next
        Assert.Equal("220 nF", Vysledek(f.InputBox5))
        Assert.Equal("-20% +50%", f.InputBox6.Vysledek.Text)
        Assert.Equal("6,3 V", Vysledek(f.InputBox9))
    End Sub

    <Fact>
    Public Sub Tantal_zalozka_nese_nazev_stranky()
        Dim f As Prevody_BKTantal = Otevri("Node021")
        Assert.Equal("Barevný kód tantalových kondenzátorů", f.TabPage1.Text)
    End Sub

End Class
