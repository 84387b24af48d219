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

End Class
