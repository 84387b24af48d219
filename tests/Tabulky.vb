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
        Dim Slozka As String = Environment.GetEnvironmentVariable("PDF_OUT")
        Dim Pred As String() = IO.Directory.GetFiles(Slozka, "*.pdf")
        Dim f As Tabulky_Recka = Otevri("Node056")
        m.toolTisk.PerformClick()
        Dim Soubor As String = Nothing
        For i As Integer = 1 To 300
            Threading.Thread.Sleep(200)
            Soubor = IO.Directory.GetFiles(Slozka, "*.pdf").FirstOrDefault(Function(s) Not Pred.Contains(s))
            If Soubor IsNot Nothing Then Exit For
        Next
        Assert.NotNull(Soubor)
        Threading.Thread.Sleep(500)
        Dim Text As String = PdfText(Soubor)
        Assert.Contains("Řecká abeceda", Text)
        Assert.Contains("Alfa", Text)
        Assert.Contains("Ómega", Text)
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

    Private Function PdfText(ByVal Soubor As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & Soubor & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Text As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return Text
    End Function

End Class
