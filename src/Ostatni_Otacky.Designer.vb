<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ostatni_Otacky
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.InputBox3 = New EasyElectro.InputBox
        Me.InputBox2 = New EasyElectro.InputBox
        Me.InputBox1 = New EasyElectro.InputBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.InputBox3)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 187)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 48)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.InputBox2)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 136)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(641, 400)
        Me.TabControl1.TabIndex = 15
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(633, 374)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Plechy M"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(467, 241)
        Me.Panel2.TabIndex = 3
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line1.Location = New System.Drawing.Point(46, 40)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(564, 1)
        Me.Line1.TabIndex = 3
        Me.Line1.TabStop = False
        '
        'ModulIcon
        '
        Me.ModulIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ModulIcon.Location = New System.Drawing.Point(6, 5)
        Me.ModulIcon.Name = "ModulIcon"
        Me.ModulIcon.Size = New System.Drawing.Size(40, 40)
        Me.ModulIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ModulIcon.TabIndex = 2
        Me.ModulIcon.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Line1)
        Me.Panel1.Controls.Add(Me.ModulIcon)
        Me.Panel1.Controls.Add(Me.GeneralIcon)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(665, 50)
        Me.Panel1.TabIndex = 16
        '
        'GeneralIcon
        '
        Me.GeneralIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeneralIcon.Location = New System.Drawing.Point(614, 1)
        Me.GeneralIcon.Name = "GeneralIcon"
        Me.GeneralIcon.Size = New System.Drawing.Size(48, 48)
        Me.GeneralIcon.TabIndex = 1
        Me.GeneralIcon.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(558, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(24, 20)
        Me.InputBox3.Name = "InputBox3"
        Me.InputBox3.Size = New System.Drawing.Size(423, 21)
        Me.InputBox3.TabIndex = 0
        Me.InputBox3.TabStop = False
        Me.InputBox3.Visible_Jednotka = False
        Me.InputBox3.Visible_Popis = False
        Me.InputBox3.Visible_TextBox = False
        '
        'InputBox2
        '
        Me.InputBox2.BackColor = System.Drawing.Color.Transparent
        Me.InputBox2.Location = New System.Drawing.Point(24, 46)
        Me.InputBox2.Name = "InputBox2"
        Me.InputBox2.Size = New System.Drawing.Size(423, 21)
        Me.InputBox2.TabIndex = 1
        Me.InputBox2.Visible_Jednotka = False
        Me.InputBox2.Visible_Popis = False
        Me.InputBox2.Visible_TextBox = False
        '
        'InputBox1
        '
        Me.InputBox1.BackColor = System.Drawing.Color.Transparent
        Me.InputBox1.Location = New System.Drawing.Point(24, 19)
        Me.InputBox1.Name = "InputBox1"
        Me.InputBox1.Size = New System.Drawing.Size(423, 21)
        Me.InputBox1.TabIndex = 0
        Me.InputBox1.Visible_Jednotka = False
        Me.InputBox1.Visible_Popis = False
        Me.InputBox1.Visible_TextBox = False
        '
        'Ostatni_Otacky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 470)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Ostatni_Otacky"
        Me.Text = "Ostatni_Otacky"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InputBox1 As EasyElectro.InputBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox3 As EasyElectro.InputBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox2 As EasyElectro.InputBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents ModulIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GeneralIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
