' Partial Windows Forms class for an MDI parent window that declares menu items, separators and
' some settings fields, builds its controls in the constructor, and frees its component container
' before the base form is disposed.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MDIEasyElectro
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer


    Friend WithEvents mnuAktualizace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTransTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLngSk As System.Windows.Forms.ToolStripMenuItem

    'Variables For Settings
    Dim PravaMezera As Integer = 100
    Dim sNode As System.Windows.Forms.TreeNode
    Dim AutoExpand As Byte
    Dim TreeList As ListView = New ListView
    Dim StartApp As Byte = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' With disposing False, as from a finalizer, managed components are skipped and only base
        ' cleanup runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
