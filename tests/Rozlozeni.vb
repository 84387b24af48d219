<Collection("Okno")>
Public Class Rozlozeni

    ''' <summary>
    ''' Pod nastavením písma programu (fonts.conf) se každý řádek stránek s výpočty vejde do svého
    ''' InputBoxu: výsledek a jednotka leží uvnitř, popisek není nižší než jeho řádek textu.
    ''' </summary>
    <Fact>
    Public Sub Radky_stranek_se_vejdou()
        Dim Chyby As New List(Of String)
        For Each Uzel As String In {"Node015", "Node017", "Node019", "Node020", "Node021", "Node058", "Node024", "Node025", "Node026", "Node027",
                                   "Node030", "Node035", "Node037", "Node040", "Node041", "Node044", "Node045", "Node047", "Node049", "Node050", "Node051"}
            Dim f As Form = Otevri(Uzel)
            For Each b As InputBox In Pole(f)
                Dim Jednotka As Integer = b.Jednotka.Left + If(b.Jednotka.Visible, b.Jednotka.PreferredWidth, 0)
                Dim Radek As Integer = TextRenderer.MeasureText(b.Popis.Text, b.Popis.Font).Height
                If b.Vysledek.Right > b.Width Or Jednotka > b.Width Or Radek > b.Popis.Height Then
                    Chyby.Add(f.Name & "." & b.Name & ": " & b.Vysledek.Right & ", " & Jednotka & " / " & b.Width & "; " & Radek & " / " & b.Popis.Height)
                End If
            Next
        Next
        Assert.Empty(Chyby)
    End Sub

    Private Function Pole(ByVal c As Control) As IEnumerable(Of InputBox)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(d) If(TypeOf d Is InputBox, {CType(d, InputBox)}, Pole(d)))
    End Function

End Class
