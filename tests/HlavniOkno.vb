<Collection("Okno")>
Public Class HlavniOkno

    <Fact>
    Public Sub StartVeZkusebniDobeUkazeStromSPeti_Kategoriemi()
        Dim m As MDIEasyElectro = Hlavni()
        Assert.Equal(0, CInt(SW))
        Assert.Matches("^EasyElectro - Počet dní do aktivace: \d+$", m.Text)
        Assert.Contains(DialogyStartu, Function(d) d.StartsWith("Omezeni|"))
        Assert.False(m.StatusDesetiny.Enabled)
        Assert.Equal("0", m.StatusDesetiny.Text)
        Dim Kategorie = m.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text & ":" & n.GetNodeCount(True)).ToArray()
        Assert.Equal({"Tabulky:14", "Převody:9", "Veličiny:15", "Zapojení:9", "Ostatní:7"}, Kategorie)
    End Sub

End Class
