<Collection("Okno")>
Public Class Veliciny
    Inherits ZaAktivaci

    <Fact>
    Public Sub OhmuvZakon_12V_na_4Ohm_dava_3A_a_36W()
        Dim f As Veliciny_UIR = Otevri("Node030")
        f.CheckBox4.Checked = True
        f.CheckBox2.Checked = True
        Assert.False(f.CheckBox1.Checked Or f.CheckBox3.Checked)
        f.InputBox2.JednotkaCombo.SelectedIndex = 0
        Zadej(f.InputBox1, "12")
        Zadej(f.InputBox2, "4")
        Vypocti()
        Assert.Equal("3 A", Vysledek(f.InputBox3))
        Assert.Equal("36 W", Vysledek(f.InputBox4))
    End Sub

    <Fact>
    Public Sub Frekvence_1MHz_dava_vlnovou_delku_a_periodu()
        Dim f As Veliciny_Frekvence = Otevri("Node026")
        Assert.False(f.CheckBox1.Checked)
        f.InputBox1.JednotkaCombo.SelectedIndex = 2
        Zadej(f.InputBox1, "1")
        Vypocti()
        Assert.Equal("299.793 m", Vysledek(f.InputBox2))
        Assert.Equal("1 μs", Vysledek(f.InputBox3))
    End Sub

    <Fact>
    Public Sub Prace_1kWh_za_2h_je_500W()
        Dim f As Veliciny_Prace = Otevri("Node024")
        f.TabControl1.SelectTab(0)
        f.RadioButton1.Checked = True
        f.InputBox1.JednotkaCombo.SelectedIndex = 1
        f.InputBox2.JednotkaCombo.SelectedIndex = 3
        Zadej(f.InputBox1, "2")
        Zadej(f.InputBox2, "1")
        Vypocti()
        Assert.Equal("500 W", Vysledek(f.InputBox3))
    End Sub

    ''' <summary>Výchozí cena za kWh (4,30) se čte zpět správně i tam, kde je desetinnou čárkou tečka.</summary>
    <Fact>
    Public Sub Naklady_1000W_hodinu_denne_za_vychozi_cenu_4_30()
        Dim f As Veliciny_Prace = Otevri("Node024")
        f.TabControl1.SelectTab(1)
        f.InputBox101.JednotkaCombo.SelectedIndex = 0
        Zadej(f.InputBox101, "1000")
        Zadej(f.InputBox102, "1")
        Vypocti()
        Assert.Equal("4.3 Kč", Vysledek(f.InputBox104))
    End Sub

    <Fact>
    Public Sub Energie_kondenzatoru_1uF_pri_10V_je_50uWs()
        Dim f As Veliciny_Energie = Otevri("Node025")
        f.TabControl1.SelectTab(0)
        f.RadioButton3.Checked = True
        f.InputBox1.JednotkaCombo.SelectedIndex = 2
        Zadej(f.InputBox1, "1")
        Zadej(f.InputBox2, "10")
        Vypocti()
        Assert.Equal("50 μWs", Vysledek(f.InputBox3))
        Assert.Matches(New Text.RegularExpressions.Regex(":\s+1 μF\s*$", Text.RegularExpressions.RegexOptions.Multiline), Vytiskni())
    End Sub

    <Fact>
    Public Sub Stridavy_vykon_3_faze_230V_10A_ucinik_08_je_5_52kW()
        Dim f As Veliciny_StrUIR = Otevri("Node035")
        f.TabControl1.SelectTab(2)
        f.InputBox202.PopisVyber.SelectedIndex = 2
        Zadej(f.InputBox201, "230")
        Zadej(f.InputBox203, "10")
        Zadej(f.InputBox204, "0.8")
        Vypocti()
        Assert.Equal("5.52 KW", Vysledek(f.InputBox205))
    End Sub

    <Fact>
    Public Sub Uroven_20dB()
        Dim f As Veliciny_Utlum = Otevri("Node037")
        f.CheckBox1.Checked = False
        Zadej(f.InputBox1, "20")
        Vypocti()
        Assert.Equal("10", f.InputBox3.Vysledek.Text)
        Assert.Equal("100 mW", Vysledek(f.InputBox4))
    End Sub

    ''' <summary>Zesílení nemá jednotku: po přepnutí z úrovně i ve stránce otevřené znovu v tomto režimu se tak i vytiskne.</summary>
    <Fact>
    Public Sub Zesileni_se_tiskne_bez_jednotky()
        Dim f As Veliciny_Utlum = Otevri("Node037")
        f.CheckBox1.Checked = False
        f.CheckBox3.Checked = False
        Zadej(f.InputBox1, "10")
        Vypocti()
        Assert.Matches(New Text.RegularExpressions.Regex("^Zesílení/zeslabení:\s+10\s*$", Text.RegularExpressions.RegexOptions.Multiline), Vytiskni())
        f.Close()
        f = Otevri("Node037")
        Zadej(f.InputBox1, "10")
        Vypocti()
        Assert.Matches(New Text.RegularExpressions.Regex("^Zesílení/zeslabení:\s+10\s*$", Text.RegularExpressions.RegexOptions.Multiline), Vytiskni())
    End Sub

    ''' <summary>Nově otevřená stránka nemá na žádné záložce výsledky; obrázek cívky stojí vedle zadání i po změnách neznámé.</summary>
    <Fact>
    Public Sub Indukcnost_pred_vypoctem_bez_vysledku_a_obrazek_vedle_zadani()
        Otevri("Node027").Close()
        Dim f As Veliciny_Indukce = Otevri("Node027")
        Assert.Equal("", String.Concat(f.InputBox5.Vysledek.Text, f.InputBox6.Vysledek.Text, f.InputBox106.Vysledek.Text, f.InputBox107.Vysledek.Text, f.InputBox204.Vysledek.Text))
        f.TabControl1.SelectTab(0)
        For Each r As RadioButton In {f.RadioButton2, f.RadioButton1, f.RadioButton2, f.RadioButton1}
            r.Checked = True
            Application.DoEvents()
            Assert.Equal(f.GroupBox2.Right + 10, f.PictureBox1.Left)
            Assert.InRange(f.PictureBox1.Left, 0, f.TabPage1.ClientSize.Width)
        Next
    End Sub

    <Fact>
    Public Sub Indukcnost_jednovrstve_civky_a_zavity_z_tabulky_vodicu()
        Dim f As Veliciny_Indukce = Otevri("Node027")
        f.TabControl1.SelectTab(0)
        f.RadioButton1.Checked = True
        Zadej(f.InputBox1, "10")
        Zadej(f.InputBox2, "20")
        Zadej(f.InputBox3, "40")
        Vypocti()
        Assert.Equal("805.682 nH", Vysledek(f.InputBox5))

        f.RadioButton2.Checked = True
        f.InputBox1.JednotkaCombo.SelectedIndex = 0
        Zadej(f.InputBox1, "10")
        Zadej(f.InputBox2, "0.33")
        Zadej(f.InputBox4, "20")
        Vypocti()
        Assert.Contains(Dialogy, Function(d) d.Contains("Chybný typ vodiče"))
        Assert.Equal("", f.InputBox5.Vysledek.Text)

        Zadej(f.InputBox2, "0.5")
        f.InputBox3.PopisVyber.SelectedIndex = 0
        Vypocti()
        Assert.Empty(Dialogy)
        Dim N As Double = CDbl(f.InputBox5.Vysledek.Text)
        Dim Delka As Double = CDbl(f.InputBox6.Vysledek.Text)
        ' závity lakovaného drátu 0.5 mm (vnější průměr 0.545 mm) vedle sebe dávají délku vinutí
        Dim Zavity As Double = Delka / 0.545
        Assert.InRange(Zavity, N - 0.5, N + 0.5)
        ' a zpětně tatáž cívka má zadaných 10 μH
        Dim L As Double = PI ^ 2 * Zavity ^ 2 * 2 ^ 2 * 0.001 / ((Delka / 10) * (1 + 0.45 * (2 / (Delka / 10))))
        Assert.InRange(L, 9.5, 10.5)

        ' vícevrstvá cívka: indukčnost v pH, ne v pF
        f.TabControl1.SelectTab(1)
        f.RadioButton102.Checked = True
        f.RadioButton101.Checked = True
        Assert.Equal("pH", f.InputBox106.Jednotka.Text)
    End Sub

End Class
