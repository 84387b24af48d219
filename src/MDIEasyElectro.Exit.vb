' When the exit menu item is chosen, the tree's state and the window layout are saved, then the
' program ends. TreeList is rebuilt by calling ScanNode on each root node, its items are
' binary-serialized to Tree.cfg under UserAppPath, and the splitter width and window placement go
' to SaveSetting.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class MDIEasyElectro
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub mnuKonec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKonec.Click
        Dim node As TreeNode
        Dim objforsave As BinaryFormatter
        ' Emptied first, so the saved list holds only what this scan adds.
        If TreeList.Items.Count > 0 Then TreeList.Clear()
        For Each node In TreeView1.Nodes
            ScanNode(node)
        Next

        objforsave = New BinaryFormatter
        Try
            ' A failed delete is ignored; FileMode.Create below overwrites anyway.
            File.Delete(UserAppPath & "\Tree.cfg")
        Catch ex As Exception
        End Try

        Try
            Dim fsForSave As FileStream
            fsForSave = New FileStream(UserAppPath & "\Tree.cfg", FileMode.Create)
            objforsave.Serialize(fsforsave, New ArrayList(TreeList.Items))
            fsforsave.Flush()
            fsforsave.Close()
        Catch
        End Try

        SaveSetting("Setting", "SplitterBar", TreeView1.Width.ToString)

        ' Bounds are stored only in Normal state. Maximized stores just the state, keeping earlier
        ' bounds, and Minimized stores nothing.
        Select Case WindowState
            Case FormWindowState.Normal
                SaveSetting("Setting", "WindowState", WindowState)
                SaveSetting("Setting", "Width", Width)
                SaveSetting("Setting", "Height", Height)
                SaveSetting("Setting", "Left", Location.X)
                SaveSetting("Setting", "Top", Location.Y)
            Case FormWindowState.Maximized
                SaveSetting("Setting", "WindowState", WindowState)
        End Select

        End
    End Sub

End Class
