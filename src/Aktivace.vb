Imports System.IO

Public Class Aktivace

    Private Sub Aktivace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dir As String = Language & "/Aktivace/"
        Me.Text = AppProductName & " - " & Translate(dir & "Title", "Aktivace")
        Label1.Text = Translate(dir & "Label1", "Zadejte aktivační klíč") & ":"
        Button1.Text = Translate(dir & "Button1", "Aktivovat")
        Button2.Text = Translate(dir & "Button2", "Storno")
        TextBox1.Text = String.Empty
    End Sub

    'Klic plati, jen pokud je v EERegman.lic; zapise se do Licence.txt, ktery SetSW cte pri startu
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dir As String = Language & "/Aktivace/"
        Dim Klic As String = Trim(TextBox1.Text)
        If SW2(Klic) = True Then
            File.WriteAllText(AppPath & "Licence.txt", Klic & vbCrLf)
            Kill = 0
            MessageBox.Show(Translate(dir & "Info01", "Aplikace byla aktivována") & ". " _
            & Translate(Language & "/MDI/Info01", "Chcete-li použít změny, je nutné restartovat aplikaci") & ".", _
            AppProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            MessageBox.Show(Translate(dir & "Info02", "Neplatný aktivační klíč") & ".", AppProductName, _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
