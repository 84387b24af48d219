Public Class Ostatni_Chladice

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(58)
    End Sub

End Class
