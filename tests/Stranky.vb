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
