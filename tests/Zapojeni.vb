<Collection("Okno")>
Public Class Zapojeni
    Inherits ZaAktivaci

    <Fact>
    Public Sub Nezatizeny_delic_12V_na_1k_a_2k_dava_8V()
        Dim f As Zapojeni_Delice = Otevri("Node040")
        f.TabControl1.SelectTab(0)
        f.RadioButton2.Checked = True
        f.InputBox2.JednotkaCombo.SelectedIndex = 1
        f.InputBox3.JednotkaCombo.SelectedIndex = 1
        Zadej(f.InputBox1, "12")
        Zadej(f.InputBox2, "1")
        Zadej(f.InputBox3, "2")
        Vypocti()
        Assert.Equal("8", f.InputBox4.Vysledek.Text)
        Assert.Equal("16 mW", Vysledek(f.InputBox5))
        Assert.Equal("32 mW", Vysledek(f.InputBox6))
    End Sub

    ''' <summary>Proud zátěže 0,1 mA dává zaokrouhlený text 0; dělič přesto jde sestrojit.</summary>
    <Fact>
    Public Sub Zatizeny_delic_11V_na_5V_z_10k_a_10k_dava_proud_0_1mA()
        Dim f As Zapojeni_Delice = Otevri("Node040")
        f.TabControl1.SelectTab(1)
        f.RadioButton105.Checked = True
        f.InputBox103.JednotkaCombo.SelectedIndex = 1
        f.InputBox104.JednotkaCombo.SelectedIndex = 1
        Zadej(f.InputBox101, "11")
        Zadej(f.InputBox102, "5")
        Zadej(f.InputBox103, "10")
        Zadej(f.InputBox104, "10")
        Vypocti()
        Assert.Empty(Dialogy)
        Assert.Equal("0.1 mA", Vysledek(f.InputBox105))
    End Sub

    <Fact>
    Public Sub Nasobic_dvou_stupnu()
        Dim f As Zapojeni_Nasobic = Otevri("Node041")
        f.InputBox3.PopisVyber.SelectedIndex = 0
        Zadej(f.InputBox1, "100")
        Zadej(f.InputBox2, "5")
        Vypocti()
        Assert.Equal("235.294", f.InputBox4.Vysledek.Text)
    End Sub

    <Fact>
    Public Sub Bocnik_ampermetru_pro_rozsah_1A()
        Dim f As Zapojeni_Rozsahy = Otevri("Node044")
        f.TabControl1.SelectTab(0)
        f.RadioButton2.Checked = True
        f.RadioButton1.Checked = True
        ' volba se ukládá pod jménem, pod kterým ji Load čte a CreateSetting zakládá
        Assert.Equal("1", ReadSetting("Setting\Zapojeni_Rozsahy", "Action"))
        f.InputBox1.JednotkaCombo.SelectedIndex = 1
        Zadej(f.InputBox1, "1")
        Zadej(f.InputBox2, "100")
        f.InputBox2.JednotkaCombo.SelectedIndex = 1
        f.InputBox3.JednotkaCombo.SelectedIndex = 2
        Zadej(f.InputBox3, "1")
        f.Pridat1.PerformClick()
        Assert.Equal(1, f.ListView1.Items.Count)
        Vypocti()
        Assert.Equal("100.1 mΩ|99.9 mW", Vysledek(f.InputBox4) & "|" & Vysledek(f.InputBox5))
    End Sub

    ''' <summary>Odebrání dvou ze tří rozsahů najednou skryje řádky obou.</summary>
    <Fact>
    Public Sub Odebrani_dvou_rozsahu_skryje_oba_jejich_radky()
        Otevri("Node044").Close()
        Dim f As Zapojeni_Rozsahy = Otevri("Node044")
        f.TabControl1.SelectTab(0)
        f.InputBox3.JednotkaCombo.SelectedIndex = 2
        For Each Rozsah As String In {"1", "2", "3"}
            Zadej(f.InputBox3, Rozsah)
            f.Pridat1.PerformClick()
        Next
        Assert.True(f.InputBox9.Visible)
        f.ListView1.Items(1).Selected = True
        f.ListView1.Items(2).Selected = True
        Klik(f.PicUber1)
        Assert.Equal({True, False, False}, {f.InputBox5.Visible, f.InputBox7.Visible, f.InputBox9.Visible})
    End Sub

    <Fact>
    Public Sub Mustkovy_usmernovac_12V_s_filtraci()
        Dim f As Zapojeni_Usmernovace = Otevri("Node045")
        f.TabControl1.SelectTab(2)
        f.RadioButton202.Checked = True
        If Not f.CheckBox201.Checked Then Klik(f.CheckBox201)
        If f.CheckBox202.Checked Then Klik(f.CheckBox202)
        Zadej(f.InputBox201, "230")
        Zadej(f.InputBox202, "12")
        f.InputBox203.JednotkaCombo.SelectedIndex = 1
        Zadej(f.InputBox203, "1")
        Zadej(f.InputBox204, "80")
        Vypocti()
        Assert.Equal("15.371 V", Vysledek(f.InputBox205))
        Assert.Equal("16.971 V", Vysledek(f.InputBox206))
        Assert.Equal("0.5 A", Vysledek(f.InputBox207))
        Assert.Equal("16.65 VA", Vysledek(f.InputBox208))
        Assert.Equal("6505.943 μF", Vysledek(f.InputBox209))
        Assert.Equal("15.371 V", Vysledek(f.InputBox210))
        Assert.Equal("0.072 A", Vysledek(f.InputBox211))
    End Sub

    ''' <summary>Nově otevřená stránka nemá na žádné záložce výsledky; řádek 9 nese jednotku zvolené součásti.</summary>
    <Fact>
    Public Sub Usmernovac_pred_vypoctem_bez_vysledku_a_s_jednotkou_radku_9()
        Otevri("Node045").Close()
        Dim f As Zapojeni_Usmernovace = Otevri("Node045")
        For T As Integer = 0 To 3
            For Radek As Integer = 5 To 11
                Assert.Equal("", CType(f.Controls.Find("InputBox" & (T * 100 + Radek), True)(0), InputBox).Vysledek.Text)
            Next
        Next
        f.TabControl1.SelectTab(1)
        If Not f.CheckBox101.Checked Then Klik(f.CheckBox101)
        Assert.Equal("μF", f.InputBox109.Jednotka.Text)
        Klik(f.CheckBox101)
        If Not f.CheckBox102.Checked Then Klik(f.CheckBox102)
        Assert.Equal("A", f.InputBox109.Jednotka.Text)
    End Sub

End Class
