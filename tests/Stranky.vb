<Collection("Okno")>
Public Class Stranky

    ''' <summary>Každý uzel stromu otevře svou stránku jako aktivní dítě hlavního okna.</summary>
    <Fact>
    Public Sub KazdyUzelOtevreSvouStranku()
        Dim m As MDIEasyElectro = Hlavni()
        Dim Chyby As New List(Of String)
        Dim Uzly As New List(Of TreeNode)
        Dim Projdi As Action(Of TreeNodeCollection) = Sub(c)
                                                          For Each n As TreeNode In c
                                                              Uzly.Add(n) : Projdi(n.Nodes)
                                                          Next
                                                      End Sub
        Projdi(m.TreeView1.Nodes)
        Odpovidat(DialogResult.OK)
        For Each n As TreeNode In Uzly
            Try
                Dim f As Form = Otevri(n.Name)
                If f Is Nothing OrElse f.Controls.Find("Label1", True)(0).Text <> n.Text Then Chyby.Add(n.Name & ": " & If(f Is Nothing, "nic", f.Name))
            Catch ex As Exception
                Chyby.Add(n.Name & ": " & ex.GetType().Name & " " & ex.Message)
            End Try
        Next
        Assert.Equal(59, Uzly.Count)
        Assert.Empty(Chyby)
        Assert.Empty(Dialogy)
    End Sub

End Class

<Collection("Okno")>
Public Class TiskStranek
    Inherits ZaAktivaci

    ''' <summary>Náhled tisku každé stránky, která tiskne, proběhne bez chyby (PrintPage všech stránek).</summary>
    <Fact>
    Public Sub Nahled_tisku_kazde_stranky()
        Dim Chyby As New List(Of String)
        For Each Uzel As String In {"Node057", "Node054", "Node055", "Node056", "Node008", "Node010", "Node012", "Node013",
                                   "Node015", "Node016", "Node017", "Node058", "Node019", "Node020", "Node021",
                                   "Node024", "Node025", "Node026", "Node027", "Node030", "Node035", "Node037",
                                   "Node040", "Node041", "Node044", "Node045", "Node047", "Node049", "Node050", "Node051", "Node052"}
            Dim f As Form = Otevri(Uzel)
            Odpovidat(DialogResult.Cancel)
            m.mnuNahled.PerformClick()
            If Dialogy.Count <> 1 OrElse Not Dialogy(0).StartsWith("|") Then Chyby.Add(f.Name & ": " & String.Join(";", Dialogy))
        Next
        Assert.Empty(Chyby)
    End Sub

End Class
