<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Prevody_BKTesla
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Prevody_BKTesla))
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.InputBox4 = New EasyElectro.InputBox
        Me.InputBox3 = New EasyElectro.InputBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmd16 = New System.Windows.Forms.Button
        Me.cmd15 = New System.Windows.Forms.Button
        Me.cmd14 = New System.Windows.Forms.Button
        Me.cmd13 = New System.Windows.Forms.Button
        Me.cmd12 = New System.Windows.Forms.Button
        Me.cmd11 = New System.Windows.Forms.Button
        Me.cmd10 = New System.Windows.Forms.Button
        Me.cmd9 = New System.Windows.Forms.Button
        Me.cmd8 = New System.Windows.Forms.Button
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.InputBox1 = New EasyElectro.InputBox
        Me.InputBox2 = New EasyElectro.InputBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'GeneralIcon
        '
        Me.GeneralIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeneralIcon.Location = New System.Drawing.Point(614, 1)
        Me.GeneralIcon.Name = "GeneralIcon"
        Me.GeneralIcon.Size = New System.Drawing.Size(48, 48)
        Me.GeneralIcon.TabIndex = 1
        Me.GeneralIcon.TabStop = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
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
        Me.Panel1.TabIndex = 12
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
        'PrintDocument1
        '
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
        Me.TabControl1.Size = New System.Drawing.Size(641, 423)
        Me.TabControl1.TabIndex = 11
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
        Me.TabPage1.Size = New System.Drawing.Size(633, 397)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Plechy M"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.InputBox4)
        Me.GroupBox3.Controls.Add(Me.InputBox3)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 214)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 81)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'InputBox4
        '
        Me.InputBox4.BackColor = System.Drawing.Color.Transparent
        Me.InputBox4.Location = New System.Drawing.Point(24, 46)
        Me.InputBox4.Name = "InputBox4"
        Me.InputBox4.Size = New System.Drawing.Size(405, 21)
        Me.InputBox4.TabIndex = 2
        Me.InputBox4.TabStop = False
        Me.InputBox4.Visible_Jednotka = False
        Me.InputBox4.Visible_TextBox = False
        Me.InputBox4.Visible_Vysledek = True
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(24, 19)
        Me.InputBox3.Name = "InputBox3"
        Me.InputBox3.Size = New System.Drawing.Size(405, 21)
        Me.InputBox3.TabIndex = 1
        Me.InputBox3.TabStop = False
        Me.InputBox3.Visible_TextBox = False
        Me.InputBox3.Visible_Vysledek = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.cmd16)
        Me.GroupBox2.Controls.Add(Me.cmd15)
        Me.GroupBox2.Controls.Add(Me.cmd14)
        Me.GroupBox2.Controls.Add(Me.cmd13)
        Me.GroupBox2.Controls.Add(Me.cmd12)
        Me.GroupBox2.Controls.Add(Me.cmd11)
        Me.GroupBox2.Controls.Add(Me.cmd10)
        Me.GroupBox2.Controls.Add(Me.cmd9)
        Me.GroupBox2.Controls.Add(Me.cmd8)
        Me.GroupBox2.Controls.Add(Me.cmd7)
        Me.GroupBox2.Controls.Add(Me.cmd6)
        Me.GroupBox2.Controls.Add(Me.cmd5)
        Me.GroupBox2.Controls.Add(Me.cmd4)
        Me.GroupBox2.Controls.Add(Me.cmd3)
        Me.GroupBox2.Controls.Add(Me.cmd2)
        Me.GroupBox2.Controls.Add(Me.cmd1)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Controls.Add(Me.InputBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 202)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(477, 53)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 125)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'cmd16
        '
        Me.cmd16.Location = New System.Drawing.Point(301, 193)
        Me.cmd16.Name = "cmd16"
        Me.cmd16.Size = New System.Drawing.Size(65, 25)
        Me.cmd16.TabIndex = 15
        Me.cmd16.Text = "Button1"
        Me.cmd16.UseVisualStyleBackColor = True
        '
        'cmd15
        '
        Me.cmd15.Location = New System.Drawing.Point(220, 193)
        Me.cmd15.Name = "cmd15"
        Me.cmd15.Size = New System.Drawing.Size(65, 25)
        Me.cmd15.TabIndex = 14
        Me.cmd15.Text = "Button1"
        Me.cmd15.UseVisualStyleBackColor = True
        '
        'cmd14
        '
        Me.cmd14.Location = New System.Drawing.Point(382, 164)
        Me.cmd14.Name = "cmd14"
        Me.cmd14.Size = New System.Drawing.Size(65, 25)
        Me.cmd14.TabIndex = 13
        Me.cmd14.Text = "Button1"
        Me.cmd14.UseVisualStyleBackColor = True
        '
        'cmd13
        '
        Me.cmd13.Location = New System.Drawing.Point(301, 164)
        Me.cmd13.Name = "cmd13"
        Me.cmd13.Size = New System.Drawing.Size(65, 25)
        Me.cmd13.TabIndex = 12
        Me.cmd13.Text = "Button1"
        Me.cmd13.UseVisualStyleBackColor = True
        '
        'cmd12
        '
        Me.cmd12.Location = New System.Drawing.Point(220, 164)
        Me.cmd12.Name = "cmd12"
        Me.cmd12.Size = New System.Drawing.Size(65, 25)
        Me.cmd12.TabIndex = 11
        Me.cmd12.Text = "Button1"
        Me.cmd12.UseVisualStyleBackColor = True
        '
        'cmd11
        '
        Me.cmd11.Location = New System.Drawing.Point(382, 135)
        Me.cmd11.Name = "cmd11"
        Me.cmd11.Size = New System.Drawing.Size(65, 25)
        Me.cmd11.TabIndex = 10
        Me.cmd11.Text = "Button1"
        Me.cmd11.UseVisualStyleBackColor = True
        '
        'cmd10
        '
        Me.cmd10.Location = New System.Drawing.Point(301, 135)
        Me.cmd10.Name = "cmd10"
        Me.cmd10.Size = New System.Drawing.Size(65, 25)
        Me.cmd10.TabIndex = 9
        Me.cmd10.Text = "Button1"
        Me.cmd10.UseVisualStyleBackColor = True
        '
        'cmd9
        '
        Me.cmd9.Location = New System.Drawing.Point(220, 135)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(65, 25)
        Me.cmd9.TabIndex = 8
        Me.cmd9.Text = "Button1"
        Me.cmd9.UseVisualStyleBackColor = True
        '
        'cmd8
        '
        Me.cmd8.Location = New System.Drawing.Point(382, 106)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(65, 25)
        Me.cmd8.TabIndex = 7
        Me.cmd8.Text = "Button6"
        Me.cmd8.UseVisualStyleBackColor = True
        '
        'cmd7
        '
        Me.cmd7.Location = New System.Drawing.Point(301, 106)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(65, 25)
        Me.cmd7.TabIndex = 6
        Me.cmd7.Text = "Button1"
        Me.cmd7.UseVisualStyleBackColor = True
        '
        'cmd6
        '
        Me.cmd6.Location = New System.Drawing.Point(220, 104)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(65, 25)
        Me.cmd6.TabIndex = 5
        Me.cmd6.Text = "Button1"
        Me.cmd6.UseVisualStyleBackColor = True
        '
        'cmd5
        '
        Me.cmd5.Location = New System.Drawing.Point(301, 48)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(65, 25)
        Me.cmd5.TabIndex = 4
        Me.cmd5.Text = "Button1"
        Me.cmd5.UseVisualStyleBackColor = True
        '
        'cmd4
        '
        Me.cmd4.Location = New System.Drawing.Point(220, 48)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(65, 25)
        Me.cmd4.TabIndex = 3
        Me.cmd4.Text = "Button1"
        Me.cmd4.UseVisualStyleBackColor = True
        '
        'cmd3
        '
        Me.cmd3.Location = New System.Drawing.Point(382, 19)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(65, 25)
        Me.cmd3.TabIndex = 2
        Me.cmd3.Text = "Button1"
        Me.cmd3.UseVisualStyleBackColor = True
        '
        'cmd2
        '
        Me.cmd2.Location = New System.Drawing.Point(301, 19)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(65, 25)
        Me.cmd2.TabIndex = 1
        Me.cmd2.Text = "Button1"
        Me.cmd2.UseVisualStyleBackColor = True
        '
        'cmd1
        '
        Me.cmd1.Location = New System.Drawing.Point(220, 19)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(65, 25)
        Me.cmd1.TabIndex = 0
        Me.cmd1.Text = "Button1"
        Me.cmd1.UseVisualStyleBackColor = True
        '
        'InputBox1
        '
        Me.InputBox1.BackColor = System.Drawing.Color.Transparent
        Me.InputBox1.Location = New System.Drawing.Point(24, 19)
        Me.InputBox1.Name = "InputBox1"
        Me.InputBox1.Size = New System.Drawing.Size(423, 21)
        Me.InputBox1.TabIndex = 19
        Me.InputBox1.Visible_Jednotka = False
        Me.InputBox1.Visible_TextBox = False
        '
        'InputBox2
        '
        Me.InputBox2.BackColor = System.Drawing.Color.Transparent
        Me.InputBox2.Location = New System.Drawing.Point(24, 135)
        Me.InputBox2.Name = "InputBox2"
        Me.InputBox2.Size = New System.Drawing.Size(423, 21)
        Me.InputBox2.TabIndex = 20
        Me.InputBox2.Visible_Jednotka = False
        Me.InputBox2.Visible_TextBox = False
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(406, 301)
        Me.Panel2.TabIndex = 11
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "KondenzatorTesla.png")
        '
        'Prevody_BKTesla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 493)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Prevody_BKTesla"
        Me.Text = "Prevody_BKTesla"
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ModulIcon As System.Windows.Forms.PictureBox
    Friend WithEvents GeneralIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd10 As System.Windows.Forms.Button
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents cmd7 As System.Windows.Forms.Button
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd16 As System.Windows.Forms.Button
    Friend WithEvents cmd15 As System.Windows.Forms.Button
    Friend WithEvents cmd14 As System.Windows.Forms.Button
    Friend WithEvents cmd13 As System.Windows.Forms.Button
    Friend WithEvents cmd12 As System.Windows.Forms.Button
    Friend WithEvents cmd11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox3 As EasyElectro.InputBox
    Friend WithEvents InputBox4 As EasyElectro.InputBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents InputBox1 As EasyElectro.InputBox
    Friend WithEvents InputBox2 As EasyElectro.InputBox
End Class
