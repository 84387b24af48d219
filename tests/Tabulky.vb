<Collection("Okno")>
Public Class Tabulky
    Inherits ZaAktivaci

    Private Function Radku(ByVal Uzel As String, Optional ByVal List As String = "ListView1") As Integer
        Return CType(Otevri(Uzel).Controls.Find(List, True)(0), ListView).Items.Count
    End Function

    <Fact>
    Public Sub Kazda_tabulka_ma_sve_radky()
        Assert.Equal(24, Radku("Node056"))
        Assert.Equal(14, Radku("Node057"))
        Assert.Equal(31, Radku("Node054"))
        Assert.Equal(12, Radku("Node055"))
        Assert.Equal(9, Radku("Node012"))
        Assert.Equal(9, Radku("Node010"))
        Assert.Equal(8, Radku("Node013"))
        Assert.Equal({8, 14, 3}, {Radku("Node008", "ListView1"), Radku("Node008", "ListView2"), Radku("Node008", "ListView3")})
    End Sub

    <Fact>
    Public Sub Nasobky_maji_spravne_nazvy_predpon()
        Dim f As Tabulky_Nasobky = Otevri("Node055")
        Assert.Equal("triliontina", f.ListView1.Items(0).SubItems(3).Text)
        Assert.Equal("Peta|biliardový násobek", f.ListView1.Items(10).SubItems(2).Text & "|" & f.ListView1.Items(10).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub Diody_si_pamatuji_zvolenou_zalozku()
        Dim f As Tabulky_Diody = Otevri("Node008")
        f.TabControl1.SelectTab(2)
        f.Close()
        Dim g As Tabulky_Diody = Otevri("Node008")
        Assert.NotSame(f, g)
        Assert.Equal("TabPage3", g.TabControl1.SelectedTab.Name)
        g.TabControl1.SelectTab(0)
    End Sub

    ''' <summary>Tisk z hlavního okna na tiskárnu PDF (cups-pdf): soubor s celou tabulkou.</summary>
    <Fact>
    Public Sub Tisk_recke_abecedy_vytiskne_vsechny_radky()
        Dim f As Tabulky_Recka = Otevri("Node056")
        Dim Text As String = Vytiskni()
        Assert.Contains("Řecká abeceda", Text)
        Assert.Contains("Alfa", Text)
        Assert.Contains("Ómega", Text)
    End Sub

    ''' <summary>Náhled nechá dokumentu stránky jeho vlastní tisk: tisk po náhledu vytiskne.</summary>
    <Fact>
    Public Sub Tisk_po_nahledu_vytiskne()
        Dim f As Tabulky_Nasobky = Otevri("Node055")
        Odpovidat(DialogResult.Cancel, Sub(d) d.Refresh())
        m.mnuNahled.PerformClick()
        Assert.Contains("Násobky", Vytiskni())
    End Sub

    <Fact>
    Public Sub Ve_zkusebni_dobe_tisk_a_nahled_odmitnou()
        Dim f As Tabulky_Recka = Otevri("Node056")
        SW = 0
        Odpovidat(DialogResult.No)
        m.toolTisk.PerformClick()
        m.mnuNahled.PerformClick()
        Assert.Equal(2, Dialogy.Count)
        Assert.All(Dialogy, Sub(d) Assert.Contains("Funkce je dostupná pouze v aktivované verzi", d))
    End Sub

End Class
