Public Class Omezeni

    Private Sub Omezeni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dir As String = Language & "/Omezeni/"
        Me.Text = AppProductName
        Label1.Text = Translate(dir & "Info01", "Používáte zkušební verzi aplikace") & " " & AppProductName & ". " _
        & Translate(dir & "Info02", "Do aktivace nejsou dostupné tyto funkce") & ":" & vbCrLf & vbCrLf _
        & "- " & Translate(dir & "Info03", "tisk a tiskový náhled") & vbCrLf _
        & "- " & Translate(dir & "Info04", "nastavení počtu desetinných míst") & vbCrLf _
        & "- " & Translate(dir & "Info05", "automatický převod násobků jednotek") & vbCrLf & vbCrLf _
        & Translate(Language & "/MDI/Info03", "Počet dní do aktivace") & ": " & t30
        CheckBox1.Text = Translate(dir & "CheckBox1", "Tuto zprávu již nezobrazovat")
        Button1.Text = "OK"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then SaveSetting("Setting", "Warning", "1")
        Me.Close()
    End Sub

End Class
