Public Class Ostatni_Odecitani

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(52)
    End Sub

End Class
