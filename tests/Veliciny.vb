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
    End Sub

End Class
