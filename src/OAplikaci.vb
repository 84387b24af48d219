Public Class OAplikaci

    Private Sub OAplikaci_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dir As String = Language & "/OAplikaci/"
        Me.Text = Translate(dir & "Title", "O aplikaci") & " " & AppProductName
        Label1.Text = AppProductName
        Label2.Text = Translate(dir & "Verze", "Verze") & ": " & AppVerze
        Label3.Text = UrlWWW
        Label4.Text = Email
        Button1.Text = "OK"
    End Sub

End Class
