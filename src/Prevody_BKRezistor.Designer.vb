<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Prevody_BKRezistor
    Inherits System.Windows.Forms.Form

    'Formulář přepisuje metodu Dispose, aby vyčistil seznam součástí.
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

    'Vyžadováno Návrhářem formulářů systému Windows
    Private components As System.ComponentModel.IContainer

    'POZNÁMKA: Následující procedura je vyžadována Návrhářem formulářů systému Windows
    'Může být modifikován pomocí Návrháře formulářů systému Windows. 
    'Neupravovat v editoru zdrojového kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Prevody_BKRezistor))
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox103 = New System.Windows.Forms.GroupBox
        Me.GroupBox102 = New System.Windows.Forms.GroupBox
        Me.Button148 = New System.Windows.Forms.Button
        Me.Button147 = New System.Windows.Forms.Button
        Me.Button146 = New System.Windows.Forms.Button
        Me.Button145 = New System.Windows.Forms.Button
        Me.Button144 = New System.Windows.Forms.Button
        Me.Button143 = New System.Windows.Forms.Button
        Me.Button142 = New System.Windows.Forms.Button
        Me.Button141 = New System.Windows.Forms.Button
        Me.Button140 = New System.Windows.Forms.Button
        Me.Button139 = New System.Windows.Forms.Button
        Me.Button138 = New System.Windows.Forms.Button
        Me.Button137 = New System.Windows.Forms.Button
        Me.Button136 = New System.Windows.Forms.Button
        Me.Button135 = New System.Windows.Forms.Button
        Me.Button134 = New System.Windows.Forms.Button
        Me.Button133 = New System.Windows.Forms.Button
        Me.Button132 = New System.Windows.Forms.Button
        Me.Button131 = New System.Windows.Forms.Button
        Me.Button119 = New System.Windows.Forms.Button
        Me.Button118 = New System.Windows.Forms.Button
        Me.Button117 = New System.Windows.Forms.Button
        Me.Button116 = New System.Windows.Forms.Button
        Me.Button115 = New System.Windows.Forms.Button
        Me.Button114 = New System.Windows.Forms.Button
        Me.Button120 = New System.Windows.Forms.Button
        Me.Button113 = New System.Windows.Forms.Button
        Me.Button112 = New System.Windows.Forms.Button
        Me.Button111 = New System.Windows.Forms.Button
        Me.PictureBox101 = New System.Windows.Forms.PictureBox
        Me.Button110 = New System.Windows.Forms.Button
        Me.Button109 = New System.Windows.Forms.Button
        Me.Button108 = New System.Windows.Forms.Button
        Me.Button107 = New System.Windows.Forms.Button
        Me.Button106 = New System.Windows.Forms.Button
        Me.Button105 = New System.Windows.Forms.Button
        Me.Button104 = New System.Windows.Forms.Button
        Me.Button103 = New System.Windows.Forms.Button
        Me.Button102 = New System.Windows.Forms.Button
        Me.Button101 = New System.Windows.Forms.Button
        Me.Panel102 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button47 = New System.Windows.Forms.Button
        Me.Button46 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.InputBox104 = New EasyElectro.InputBox
        Me.InputBox103 = New EasyElectro.InputBox
        Me.InputBox102 = New EasyElectro.InputBox
        Me.InputBox101 = New EasyElectro.InputBox
        Me.InputBox1 = New EasyElectro.InputBox
        Me.InputBox4 = New EasyElectro.InputBox
        Me.InputBox3 = New EasyElectro.InputBox
        Me.InputBox2 = New EasyElectro.InputBox
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox103.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Rezistor.png")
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
        Me.Panel1.TabIndex = 14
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
        'PrintDocument1
        '
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox103)
        Me.TabPage1.Controls.Add(Me.GroupBox102)
        Me.TabPage1.Controls.Add(Me.Panel102)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(633, 462)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox103
        '
        Me.GroupBox103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox103.Controls.Add(Me.InputBox104)
        Me.GroupBox103.Controls.Add(Me.InputBox103)
        Me.GroupBox103.Controls.Add(Me.InputBox102)
        Me.GroupBox103.Controls.Add(Me.InputBox101)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 304)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(621, 132)
        Me.GroupBox103.TabIndex = 16
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Výsledek"
        '
        'GroupBox102
        '
        Me.GroupBox102.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox102.Controls.Add(Me.Button148)
        Me.GroupBox102.Controls.Add(Me.Button147)
        Me.GroupBox102.Controls.Add(Me.Button146)
        Me.GroupBox102.Controls.Add(Me.Button145)
        Me.GroupBox102.Controls.Add(Me.Button144)
        Me.GroupBox102.Controls.Add(Me.Button143)
        Me.GroupBox102.Controls.Add(Me.Button142)
        Me.GroupBox102.Controls.Add(Me.Button141)
        Me.GroupBox102.Controls.Add(Me.Button140)
        Me.GroupBox102.Controls.Add(Me.Button139)
        Me.GroupBox102.Controls.Add(Me.Button138)
        Me.GroupBox102.Controls.Add(Me.Button137)
        Me.GroupBox102.Controls.Add(Me.Button136)
        Me.GroupBox102.Controls.Add(Me.Button135)
        Me.GroupBox102.Controls.Add(Me.Button134)
        Me.GroupBox102.Controls.Add(Me.Button133)
        Me.GroupBox102.Controls.Add(Me.Button132)
        Me.GroupBox102.Controls.Add(Me.Button131)
        Me.GroupBox102.Controls.Add(Me.Button119)
        Me.GroupBox102.Controls.Add(Me.Button118)
        Me.GroupBox102.Controls.Add(Me.Button117)
        Me.GroupBox102.Controls.Add(Me.Button116)
        Me.GroupBox102.Controls.Add(Me.Button115)
        Me.GroupBox102.Controls.Add(Me.Button114)
        Me.GroupBox102.Controls.Add(Me.Button120)
        Me.GroupBox102.Controls.Add(Me.Button113)
        Me.GroupBox102.Controls.Add(Me.Button112)
        Me.GroupBox102.Controls.Add(Me.Button111)
        Me.GroupBox102.Controls.Add(Me.PictureBox101)
        Me.GroupBox102.Controls.Add(Me.Button110)
        Me.GroupBox102.Controls.Add(Me.Button109)
        Me.GroupBox102.Controls.Add(Me.Button108)
        Me.GroupBox102.Controls.Add(Me.Button107)
        Me.GroupBox102.Controls.Add(Me.Button106)
        Me.GroupBox102.Controls.Add(Me.Button105)
        Me.GroupBox102.Controls.Add(Me.Button104)
        Me.GroupBox102.Controls.Add(Me.Button103)
        Me.GroupBox102.Controls.Add(Me.Button102)
        Me.GroupBox102.Controls.Add(Me.Button101)
        Me.GroupBox102.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(621, 255)
        Me.GroupBox102.TabIndex = 15
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "Zadání"
        '
        'Button148
        '
        Me.Button148.Location = New System.Drawing.Point(297, 225)
        Me.Button148.Name = "Button148"
        Me.Button148.Size = New System.Drawing.Size(65, 25)
        Me.Button148.TabIndex = 37
        Me.Button148.Text = "Button6"
        Me.Button148.UseVisualStyleBackColor = True
        '
        'Button147
        '
        Me.Button147.Location = New System.Drawing.Point(297, 198)
        Me.Button147.Name = "Button147"
        Me.Button147.Size = New System.Drawing.Size(65, 25)
        Me.Button147.TabIndex = 36
        Me.Button147.Text = "Button1"
        Me.Button147.UseVisualStyleBackColor = True
        '
        'Button146
        '
        Me.Button146.Location = New System.Drawing.Point(297, 167)
        Me.Button146.Name = "Button146"
        Me.Button146.Size = New System.Drawing.Size(65, 25)
        Me.Button146.TabIndex = 35
        Me.Button146.Text = "Button1"
        Me.Button146.UseVisualStyleBackColor = True
        '
        'Button145
        '
        Me.Button145.Location = New System.Drawing.Point(297, 136)
        Me.Button145.Name = "Button145"
        Me.Button145.Size = New System.Drawing.Size(65, 25)
        Me.Button145.TabIndex = 34
        Me.Button145.Text = "Button1"
        Me.Button145.UseVisualStyleBackColor = True
        '
        'Button144
        '
        Me.Button144.Location = New System.Drawing.Point(297, 115)
        Me.Button144.Name = "Button144"
        Me.Button144.Size = New System.Drawing.Size(65, 25)
        Me.Button144.TabIndex = 33
        Me.Button144.Text = "Button1"
        Me.Button144.UseVisualStyleBackColor = True
        '
        'Button143
        '
        Me.Button143.Location = New System.Drawing.Point(297, 84)
        Me.Button143.Name = "Button143"
        Me.Button143.Size = New System.Drawing.Size(65, 25)
        Me.Button143.TabIndex = 32
        Me.Button143.Text = "Button1"
        Me.Button143.UseVisualStyleBackColor = True
        '
        'Button142
        '
        Me.Button142.Location = New System.Drawing.Point(297, 57)
        Me.Button142.Name = "Button142"
        Me.Button142.Size = New System.Drawing.Size(65, 25)
        Me.Button142.TabIndex = 31
        Me.Button142.Text = "Button1"
        Me.Button142.UseVisualStyleBackColor = True
        '
        'Button141
        '
        Me.Button141.Location = New System.Drawing.Point(297, 38)
        Me.Button141.Name = "Button141"
        Me.Button141.Size = New System.Drawing.Size(65, 25)
        Me.Button141.TabIndex = 30
        Me.Button141.Text = "Button1"
        Me.Button141.UseVisualStyleBackColor = True
        '
        'Button140
        '
        Me.Button140.Location = New System.Drawing.Point(226, 235)
        Me.Button140.Name = "Button140"
        Me.Button140.Size = New System.Drawing.Size(65, 25)
        Me.Button140.TabIndex = 29
        Me.Button140.Text = "Button1"
        Me.Button140.UseVisualStyleBackColor = True
        '
        'Button139
        '
        Me.Button139.Location = New System.Drawing.Point(226, 214)
        Me.Button139.Name = "Button139"
        Me.Button139.Size = New System.Drawing.Size(65, 25)
        Me.Button139.TabIndex = 28
        Me.Button139.Text = "Button1"
        Me.Button139.UseVisualStyleBackColor = True
        '
        'Button138
        '
        Me.Button138.Location = New System.Drawing.Point(226, 192)
        Me.Button138.Name = "Button138"
        Me.Button138.Size = New System.Drawing.Size(65, 25)
        Me.Button138.TabIndex = 27
        Me.Button138.Text = "Button6"
        Me.Button138.UseVisualStyleBackColor = True
        '
        'Button137
        '
        Me.Button137.Location = New System.Drawing.Point(226, 167)
        Me.Button137.Name = "Button137"
        Me.Button137.Size = New System.Drawing.Size(65, 25)
        Me.Button137.TabIndex = 26
        Me.Button137.Text = "Button1"
        Me.Button137.UseVisualStyleBackColor = True
        '
        'Button136
        '
        Me.Button136.Location = New System.Drawing.Point(226, 142)
        Me.Button136.Name = "Button136"
        Me.Button136.Size = New System.Drawing.Size(65, 25)
        Me.Button136.TabIndex = 25
        Me.Button136.Text = "Button1"
        Me.Button136.UseVisualStyleBackColor = True
        '
        'Button135
        '
        Me.Button135.Location = New System.Drawing.Point(226, 117)
        Me.Button135.Name = "Button135"
        Me.Button135.Size = New System.Drawing.Size(65, 25)
        Me.Button135.TabIndex = 24
        Me.Button135.Text = "Button1"
        Me.Button135.UseVisualStyleBackColor = True
        '
        'Button134
        '
        Me.Button134.Location = New System.Drawing.Point(226, 91)
        Me.Button134.Name = "Button134"
        Me.Button134.Size = New System.Drawing.Size(65, 25)
        Me.Button134.TabIndex = 23
        Me.Button134.Text = "Button1"
        Me.Button134.UseVisualStyleBackColor = True
        '
        'Button133
        '
        Me.Button133.Location = New System.Drawing.Point(226, 65)
        Me.Button133.Name = "Button133"
        Me.Button133.Size = New System.Drawing.Size(65, 25)
        Me.Button133.TabIndex = 22
        Me.Button133.Text = "Button1"
        Me.Button133.UseVisualStyleBackColor = True
        '
        'Button132
        '
        Me.Button132.Location = New System.Drawing.Point(226, 38)
        Me.Button132.Name = "Button132"
        Me.Button132.Size = New System.Drawing.Size(65, 25)
        Me.Button132.TabIndex = 21
        Me.Button132.Text = "Button1"
        Me.Button132.UseVisualStyleBackColor = True
        '
        'Button131
        '
        Me.Button131.Location = New System.Drawing.Point(226, 19)
        Me.Button131.Name = "Button131"
        Me.Button131.Size = New System.Drawing.Size(65, 25)
        Me.Button131.TabIndex = 20
        Me.Button131.Text = "Button1"
        Me.Button131.UseVisualStyleBackColor = True
        '
        'Button119
        '
        Me.Button119.Location = New System.Drawing.Point(110, 207)
        Me.Button119.Name = "Button119"
        Me.Button119.Size = New System.Drawing.Size(65, 25)
        Me.Button119.TabIndex = 18
        Me.Button119.Text = "Button1"
        Me.Button119.UseVisualStyleBackColor = True
        '
        'Button118
        '
        Me.Button118.Location = New System.Drawing.Point(110, 186)
        Me.Button118.Name = "Button118"
        Me.Button118.Size = New System.Drawing.Size(65, 25)
        Me.Button118.TabIndex = 17
        Me.Button118.Text = "Button1"
        Me.Button118.UseVisualStyleBackColor = True
        '
        'Button117
        '
        Me.Button117.Location = New System.Drawing.Point(110, 164)
        Me.Button117.Name = "Button117"
        Me.Button117.Size = New System.Drawing.Size(65, 25)
        Me.Button117.TabIndex = 16
        Me.Button117.Text = "Button6"
        Me.Button117.UseVisualStyleBackColor = True
        '
        'Button116
        '
        Me.Button116.Location = New System.Drawing.Point(110, 139)
        Me.Button116.Name = "Button116"
        Me.Button116.Size = New System.Drawing.Size(65, 25)
        Me.Button116.TabIndex = 15
        Me.Button116.Text = "Button1"
        Me.Button116.UseVisualStyleBackColor = True
        '
        'Button115
        '
        Me.Button115.Location = New System.Drawing.Point(110, 114)
        Me.Button115.Name = "Button115"
        Me.Button115.Size = New System.Drawing.Size(65, 25)
        Me.Button115.TabIndex = 14
        Me.Button115.Text = "Button1"
        Me.Button115.UseVisualStyleBackColor = True
        '
        'Button114
        '
        Me.Button114.Location = New System.Drawing.Point(110, 89)
        Me.Button114.Name = "Button114"
        Me.Button114.Size = New System.Drawing.Size(65, 25)
        Me.Button114.TabIndex = 13
        Me.Button114.Text = "Button1"
        Me.Button114.UseVisualStyleBackColor = True
        '
        'Button120
        '
        Me.Button120.Location = New System.Drawing.Point(110, 230)
        Me.Button120.Name = "Button120"
        Me.Button120.Size = New System.Drawing.Size(65, 25)
        Me.Button120.TabIndex = 19
        Me.Button120.Text = "Button1"
        Me.Button120.UseVisualStyleBackColor = True
        '
        'Button113
        '
        Me.Button113.Location = New System.Drawing.Point(110, 65)
        Me.Button113.Name = "Button113"
        Me.Button113.Size = New System.Drawing.Size(65, 25)
        Me.Button113.TabIndex = 12
        Me.Button113.Text = "Button1"
        Me.Button113.UseVisualStyleBackColor = True
        '
        'Button112
        '
        Me.Button112.Location = New System.Drawing.Point(110, 38)
        Me.Button112.Name = "Button112"
        Me.Button112.Size = New System.Drawing.Size(65, 25)
        Me.Button112.TabIndex = 11
        Me.Button112.Text = "Button1"
        Me.Button112.UseVisualStyleBackColor = True
        '
        'Button111
        '
        Me.Button111.Location = New System.Drawing.Point(110, 19)
        Me.Button111.Name = "Button111"
        Me.Button111.Size = New System.Drawing.Size(65, 25)
        Me.Button111.TabIndex = 10
        Me.Button111.Text = "Button1"
        Me.Button111.UseVisualStyleBackColor = True
        '
        'PictureBox101
        '
        Me.PictureBox101.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox101.Location = New System.Drawing.Point(399, 66)
        Me.PictureBox101.Name = "PictureBox101"
        Me.PictureBox101.Size = New System.Drawing.Size(200, 50)
        Me.PictureBox101.TabIndex = 18
        Me.PictureBox101.TabStop = False
        '
        'Button110
        '
        Me.Button110.Location = New System.Drawing.Point(49, 235)
        Me.Button110.Name = "Button110"
        Me.Button110.Size = New System.Drawing.Size(65, 25)
        Me.Button110.TabIndex = 9
        Me.Button110.Text = "Button1"
        Me.Button110.UseVisualStyleBackColor = True
        '
        'Button109
        '
        Me.Button109.Location = New System.Drawing.Point(49, 214)
        Me.Button109.Name = "Button109"
        Me.Button109.Size = New System.Drawing.Size(65, 25)
        Me.Button109.TabIndex = 8
        Me.Button109.Text = "Button1"
        Me.Button109.UseVisualStyleBackColor = True
        '
        'Button108
        '
        Me.Button108.Location = New System.Drawing.Point(49, 192)
        Me.Button108.Name = "Button108"
        Me.Button108.Size = New System.Drawing.Size(65, 25)
        Me.Button108.TabIndex = 7
        Me.Button108.Text = "Button6"
        Me.Button108.UseVisualStyleBackColor = True
        '
        'Button107
        '
        Me.Button107.Location = New System.Drawing.Point(49, 167)
        Me.Button107.Name = "Button107"
        Me.Button107.Size = New System.Drawing.Size(65, 25)
        Me.Button107.TabIndex = 6
        Me.Button107.Text = "Button1"
        Me.Button107.UseVisualStyleBackColor = True
        '
        'Button106
        '
        Me.Button106.Location = New System.Drawing.Point(49, 142)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(65, 25)
        Me.Button106.TabIndex = 5
        Me.Button106.Text = "Button1"
        Me.Button106.UseVisualStyleBackColor = True
        '
        'Button105
        '
        Me.Button105.Location = New System.Drawing.Point(49, 117)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(65, 25)
        Me.Button105.TabIndex = 4
        Me.Button105.Text = "Button1"
        Me.Button105.UseVisualStyleBackColor = True
        '
        'Button104
        '
        Me.Button104.Location = New System.Drawing.Point(49, 91)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(65, 25)
        Me.Button104.TabIndex = 3
        Me.Button104.Text = "Button1"
        Me.Button104.UseVisualStyleBackColor = True
        '
        'Button103
        '
        Me.Button103.Location = New System.Drawing.Point(49, 65)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(65, 25)
        Me.Button103.TabIndex = 2
        Me.Button103.Text = "Button1"
        Me.Button103.UseVisualStyleBackColor = True
        '
        'Button102
        '
        Me.Button102.Location = New System.Drawing.Point(49, 38)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(65, 25)
        Me.Button102.TabIndex = 1
        Me.Button102.Text = "Button1"
        Me.Button102.UseVisualStyleBackColor = True
        '
        'Button101
        '
        Me.Button101.Location = New System.Drawing.Point(49, 19)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(65, 25)
        Me.Button101.TabIndex = 0
        Me.Button101.Text = "Button96"
        Me.Button101.UseVisualStyleBackColor = True
        '
        'Panel102
        '
        Me.Panel102.Location = New System.Drawing.Point(6, 23)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(406, 416)
        Me.Panel102.TabIndex = 17
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(641, 488)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(633, 462)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.InputBox1)
        Me.GroupBox3.Controls.Add(Me.InputBox4)
        Me.GroupBox3.Controls.Add(Me.InputBox3)
        Me.GroupBox3.Controls.Add(Me.InputBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 302)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 132)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Button47)
        Me.GroupBox2.Controls.Add(Me.Button46)
        Me.GroupBox2.Controls.Add(Me.Button45)
        Me.GroupBox2.Controls.Add(Me.Button44)
        Me.GroupBox2.Controls.Add(Me.Button43)
        Me.GroupBox2.Controls.Add(Me.Button42)
        Me.GroupBox2.Controls.Add(Me.Button41)
        Me.GroupBox2.Controls.Add(Me.Button40)
        Me.GroupBox2.Controls.Add(Me.Button39)
        Me.GroupBox2.Controls.Add(Me.Button38)
        Me.GroupBox2.Controls.Add(Me.Button37)
        Me.GroupBox2.Controls.Add(Me.Button36)
        Me.GroupBox2.Controls.Add(Me.Button35)
        Me.GroupBox2.Controls.Add(Me.Button34)
        Me.GroupBox2.Controls.Add(Me.Button33)
        Me.GroupBox2.Controls.Add(Me.Button32)
        Me.GroupBox2.Controls.Add(Me.Button31)
        Me.GroupBox2.Controls.Add(Me.Button30)
        Me.GroupBox2.Controls.Add(Me.Button29)
        Me.GroupBox2.Controls.Add(Me.Button28)
        Me.GroupBox2.Controls.Add(Me.Button27)
        Me.GroupBox2.Controls.Add(Me.Button26)
        Me.GroupBox2.Controls.Add(Me.Button25)
        Me.GroupBox2.Controls.Add(Me.Button24)
        Me.GroupBox2.Controls.Add(Me.Button23)
        Me.GroupBox2.Controls.Add(Me.Button22)
        Me.GroupBox2.Controls.Add(Me.Button21)
        Me.GroupBox2.Controls.Add(Me.Button19)
        Me.GroupBox2.Controls.Add(Me.Button18)
        Me.GroupBox2.Controls.Add(Me.Button17)
        Me.GroupBox2.Controls.Add(Me.Button16)
        Me.GroupBox2.Controls.Add(Me.Button15)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox2.Controls.Add(Me.Button20)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 255)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(297, 198)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(65, 25)
        Me.Button47.TabIndex = 46
        Me.Button47.Text = "Button1"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(297, 167)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(65, 25)
        Me.Button46.TabIndex = 45
        Me.Button46.Text = "Button1"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(297, 136)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(65, 25)
        Me.Button45.TabIndex = 44
        Me.Button45.Text = "Button1"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(297, 115)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(65, 25)
        Me.Button44.TabIndex = 43
        Me.Button44.Text = "Button1"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(297, 84)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(65, 25)
        Me.Button43.TabIndex = 42
        Me.Button43.Text = "Button1"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(297, 57)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(65, 25)
        Me.Button42.TabIndex = 41
        Me.Button42.Text = "Button1"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(297, 38)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(65, 25)
        Me.Button41.TabIndex = 40
        Me.Button41.Text = "Button1"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(226, 235)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(65, 25)
        Me.Button40.TabIndex = 39
        Me.Button40.Text = "Button1"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(226, 214)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(65, 25)
        Me.Button39.TabIndex = 38
        Me.Button39.Text = "Button1"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(226, 192)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(65, 25)
        Me.Button38.TabIndex = 37
        Me.Button38.Text = "Button6"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(226, 167)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(65, 25)
        Me.Button37.TabIndex = 36
        Me.Button37.Text = "Button1"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(226, 142)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(65, 25)
        Me.Button36.TabIndex = 35
        Me.Button36.Text = "Button1"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(226, 117)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(65, 25)
        Me.Button35.TabIndex = 34
        Me.Button35.Text = "Button1"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(226, 91)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(65, 25)
        Me.Button34.TabIndex = 33
        Me.Button34.Text = "Button1"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(226, 65)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(65, 25)
        Me.Button33.TabIndex = 32
        Me.Button33.Text = "Button1"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(226, 38)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(65, 25)
        Me.Button32.TabIndex = 31
        Me.Button32.Text = "Button1"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(226, 19)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(65, 25)
        Me.Button31.TabIndex = 30
        Me.Button31.Text = "Button1"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(168, 235)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(65, 25)
        Me.Button30.TabIndex = 29
        Me.Button30.Text = "Button1"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(168, 214)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(65, 25)
        Me.Button29.TabIndex = 28
        Me.Button29.Text = "Button1"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(168, 192)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(65, 25)
        Me.Button28.TabIndex = 27
        Me.Button28.Text = "Button6"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(168, 167)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(65, 25)
        Me.Button27.TabIndex = 26
        Me.Button27.Text = "Button1"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(168, 142)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(65, 25)
        Me.Button26.TabIndex = 25
        Me.Button26.Text = "Button1"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(168, 117)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(65, 25)
        Me.Button25.TabIndex = 24
        Me.Button25.Text = "Button1"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(168, 91)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(65, 25)
        Me.Button24.TabIndex = 23
        Me.Button24.Text = "Button1"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(168, 65)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(65, 25)
        Me.Button23.TabIndex = 22
        Me.Button23.Text = "Button1"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(168, 38)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(65, 25)
        Me.Button22.TabIndex = 21
        Me.Button22.Text = "Button1"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(168, 19)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(65, 25)
        Me.Button21.TabIndex = 20
        Me.Button21.Text = "Button1"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(110, 207)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(65, 25)
        Me.Button19.TabIndex = 18
        Me.Button19.Text = "Button1"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(110, 186)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(65, 25)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = "Button1"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(110, 164)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(65, 25)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "Button6"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(110, 139)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(65, 25)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "Button1"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(110, 114)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(65, 25)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "Button1"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(110, 89)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(65, 25)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "Button1"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(110, 230)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(65, 25)
        Me.Button20.TabIndex = 19
        Me.Button20.Text = "Button1"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(110, 65)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(65, 25)
        Me.Button13.TabIndex = 12
        Me.Button13.Text = "Button1"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(110, 38)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(65, 25)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = "Button1"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(110, 19)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(65, 25)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Button1"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(399, 66)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 50)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(49, 235)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(65, 25)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "Button1"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(49, 214)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(65, 25)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Button1"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(49, 192)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(65, 25)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Button6"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(49, 167)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(65, 25)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Button1"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(49, 142)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(65, 25)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Button1"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(49, 117)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 25)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Button1"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(49, 91)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(65, 25)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button1"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(49, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 25)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button1"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(49, 38)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button1"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(49, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(406, 416)
        Me.Panel2.TabIndex = 20
        '
        'InputBox104
        '
        Me.InputBox104.BackColor = System.Drawing.Color.Transparent
        Me.InputBox104.Location = New System.Drawing.Point(24, 100)
        Me.InputBox104.Name = "InputBox104"
        Me.InputBox104.Size = New System.Drawing.Size(423, 21)
        Me.InputBox104.TabIndex = 3
        Me.InputBox104.TabStop = False
        Me.InputBox104.Visible_Jednotka = False
        Me.InputBox104.Visible_Popis = False
        Me.InputBox104.Visible_TextBox = False
        '
        'InputBox103
        '
        Me.InputBox103.BackColor = System.Drawing.Color.Transparent
        Me.InputBox103.Location = New System.Drawing.Point(24, 73)
        Me.InputBox103.Name = "InputBox103"
        Me.InputBox103.Size = New System.Drawing.Size(423, 21)
        Me.InputBox103.TabIndex = 2
        Me.InputBox103.TabStop = False
        Me.InputBox103.Visible_Jednotka = False
        Me.InputBox103.Visible_Popis = False
        Me.InputBox103.Visible_TextBox = False
        '
        'InputBox102
        '
        Me.InputBox102.BackColor = System.Drawing.Color.Transparent
        Me.InputBox102.Location = New System.Drawing.Point(24, 46)
        Me.InputBox102.Name = "InputBox102"
        Me.InputBox102.Size = New System.Drawing.Size(423, 21)
        Me.InputBox102.TabIndex = 1
        Me.InputBox102.TabStop = False
        Me.InputBox102.Visible_Jednotka = False
        Me.InputBox102.Visible_Popis = False
        Me.InputBox102.Visible_TextBox = False
        '
        'InputBox101
        '
        Me.InputBox101.BackColor = System.Drawing.Color.Transparent
        Me.InputBox101.Location = New System.Drawing.Point(24, 19)
        Me.InputBox101.Name = "InputBox101"
        Me.InputBox101.Size = New System.Drawing.Size(423, 21)
        Me.InputBox101.TabIndex = 0
        Me.InputBox101.TabStop = False
        Me.InputBox101.Visible_Jednotka = False
        Me.InputBox101.Visible_Popis = False
        Me.InputBox101.Visible_TextBox = False
        '
        'InputBox1
        '
        Me.InputBox1.BackColor = System.Drawing.Color.Transparent
        Me.InputBox1.Location = New System.Drawing.Point(24, 19)
        Me.InputBox1.Name = "InputBox1"
        Me.InputBox1.Size = New System.Drawing.Size(423, 21)
        Me.InputBox1.TabIndex = 4
        Me.InputBox1.TabStop = False
        Me.InputBox1.Visible_Jednotka = False
        Me.InputBox1.Visible_Popis = False
        Me.InputBox1.Visible_TextBox = False
        '
        'InputBox4
        '
        Me.InputBox4.BackColor = System.Drawing.Color.Transparent
        Me.InputBox4.Location = New System.Drawing.Point(24, 100)
        Me.InputBox4.Name = "InputBox4"
        Me.InputBox4.Size = New System.Drawing.Size(423, 21)
        Me.InputBox4.TabIndex = 7
        Me.InputBox4.TabStop = False
        Me.InputBox4.Visible_Jednotka = False
        Me.InputBox4.Visible_Popis = False
        Me.InputBox4.Visible_TextBox = False
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(24, 73)
        Me.InputBox3.Name = "InputBox3"
        Me.InputBox3.Size = New System.Drawing.Size(423, 21)
        Me.InputBox3.TabIndex = 6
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
        Me.InputBox2.TabIndex = 5
        Me.InputBox2.TabStop = False
        Me.InputBox2.Visible_Jednotka = False
        Me.InputBox2.Visible_Popis = False
        Me.InputBox2.Visible_TextBox = False
        '
        'Prevody_BKRezistor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 558)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Prevody_BKRezistor"
        Me.Text = "Prevody_BKRezistor"
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox102.ResumeLayout(False)
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GeneralIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button148 As System.Windows.Forms.Button
    Friend WithEvents Button147 As System.Windows.Forms.Button
    Friend WithEvents Button146 As System.Windows.Forms.Button
    Friend WithEvents Button145 As System.Windows.Forms.Button
    Friend WithEvents Button144 As System.Windows.Forms.Button
    Friend WithEvents Button143 As System.Windows.Forms.Button
    Friend WithEvents Button142 As System.Windows.Forms.Button
    Friend WithEvents Button141 As System.Windows.Forms.Button
    Friend WithEvents Button140 As System.Windows.Forms.Button
    Friend WithEvents Button139 As System.Windows.Forms.Button
    Friend WithEvents Button138 As System.Windows.Forms.Button
    Friend WithEvents Button137 As System.Windows.Forms.Button
    Friend WithEvents Button136 As System.Windows.Forms.Button
    Friend WithEvents Button135 As System.Windows.Forms.Button
    Friend WithEvents Button134 As System.Windows.Forms.Button
    Friend WithEvents Button133 As System.Windows.Forms.Button
    Friend WithEvents Button132 As System.Windows.Forms.Button
    Friend WithEvents Button131 As System.Windows.Forms.Button
    Friend WithEvents Button119 As System.Windows.Forms.Button
    Friend WithEvents Button118 As System.Windows.Forms.Button
    Friend WithEvents Button117 As System.Windows.Forms.Button
    Friend WithEvents Button116 As System.Windows.Forms.Button
    Friend WithEvents Button115 As System.Windows.Forms.Button
    Friend WithEvents Button114 As System.Windows.Forms.Button
    Friend WithEvents Button120 As System.Windows.Forms.Button
    Friend WithEvents Button113 As System.Windows.Forms.Button
    Friend WithEvents Button112 As System.Windows.Forms.Button
    Friend WithEvents Button111 As System.Windows.Forms.Button
    Friend WithEvents Button110 As System.Windows.Forms.Button
    Friend WithEvents Button109 As System.Windows.Forms.Button
    Friend WithEvents Button108 As System.Windows.Forms.Button
    Friend WithEvents Button107 As System.Windows.Forms.Button
    Friend WithEvents Button106 As System.Windows.Forms.Button
    Friend WithEvents Button105 As System.Windows.Forms.Button
    Friend WithEvents Button104 As System.Windows.Forms.Button
    Friend WithEvents Button103 As System.Windows.Forms.Button
    Friend WithEvents Button102 As System.Windows.Forms.Button
    Friend WithEvents Button101 As System.Windows.Forms.Button
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
