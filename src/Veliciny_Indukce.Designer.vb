Partial Class Veliciny_Indukce
    Inherits System.Windows.Forms.Form

    'POZOR: Následující postup je pro Návrháře formulářů Windows vyžadován
    'Může být upraven v Návrháři formulářů Windows.  
    'Neupravujte jej v editoru kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Veliciny_Indukce))
        Me.GroupBox101 = New System.Windows.Forms.GroupBox()
        Me.RadioButton102 = New System.Windows.Forms.RadioButton()
        Me.RadioButton101 = New System.Windows.Forms.RadioButton()
        Me.GroupBox102 = New System.Windows.Forms.GroupBox()
        Me.InputBox105 = New EasyElectro.InputBox()
        Me.InputBox104 = New EasyElectro.InputBox()
        Me.InputBox103 = New EasyElectro.InputBox()
        Me.InputBox102 = New EasyElectro.InputBox()
        Me.InputBox101 = New EasyElectro.InputBox()
        Me.GeneralIcon = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ModulIcon = New System.Windows.Forms.PictureBox()
        Me.Panel102 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Line1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.InputBox4 = New EasyElectro.InputBox()
        Me.InputBox3 = New EasyElectro.InputBox()
        Me.InputBox2 = New EasyElectro.InputBox()
        Me.InputBox1 = New EasyElectro.InputBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.InputBox6 = New EasyElectro.InputBox()
        Me.InputBox5 = New EasyElectro.InputBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox101 = New System.Windows.Forms.PictureBox()
        Me.GroupBox103 = New System.Windows.Forms.GroupBox()
        Me.InputBox107 = New EasyElectro.InputBox()
        Me.InputBox106 = New EasyElectro.InputBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox203 = New System.Windows.Forms.GroupBox()
        Me.InputBox204 = New EasyElectro.InputBox()
        Me.GroupBox202 = New System.Windows.Forms.GroupBox()
        Me.InputBox203 = New EasyElectro.InputBox()
        Me.InputBox202 = New EasyElectro.InputBox()
        Me.InputBox201 = New EasyElectro.InputBox()
        Me.GroupBox201 = New System.Windows.Forms.GroupBox()
        Me.RadioButton202 = New System.Windows.Forms.RadioButton()
        Me.RadioButton201 = New System.Windows.Forms.RadioButton()
        Me.Panel202 = New System.Windows.Forms.Panel()
        Me.GroupBox101.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox103.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox203.SuspendLayout()
        Me.GroupBox202.SuspendLayout()
        Me.GroupBox201.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox101
        '
        Me.GroupBox101.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox101.Controls.Add(Me.RadioButton102)
        Me.GroupBox101.Controls.Add(Me.RadioButton101)
        Me.GroupBox101.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox101.Name = "GroupBox101"
        Me.GroupBox101.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox101.TabIndex = 8
        Me.GroupBox101.TabStop = False
        Me.GroupBox101.Text = "Neznámá hodnota"
        '
        'RadioButton102
        '
        Me.RadioButton102.AutoSize = True
        Me.RadioButton102.Location = New System.Drawing.Point(24, 43)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton102.TabIndex = 1
        Me.RadioButton102.Text = "RadioButton5"
        Me.RadioButton102.UseVisualStyleBackColor = True
        '
        'RadioButton101
        '
        Me.RadioButton101.AutoSize = True
        Me.RadioButton101.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton101.TabIndex = 0
        Me.RadioButton101.Text = "RadioButton6"
        Me.RadioButton101.UseVisualStyleBackColor = True
        '
        'GroupBox102
        '
        Me.GroupBox102.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox102.Controls.Add(Me.InputBox105)
        Me.GroupBox102.Controls.Add(Me.InputBox104)
        Me.GroupBox102.Controls.Add(Me.InputBox103)
        Me.GroupBox102.Controls.Add(Me.InputBox102)
        Me.GroupBox102.Controls.Add(Me.InputBox101)
        Me.GroupBox102.Location = New System.Drawing.Point(6, 100)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(621, 170)
        Me.GroupBox102.TabIndex = 9
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "Zadání"
        '
        'InputBox105
        '
        Me.InputBox105.BackColor = System.Drawing.Color.Transparent
        Me.InputBox105.Location = New System.Drawing.Point(24, 129)
        Me.InputBox105.Name = "InputBox105"
        Me.InputBox105.Size = New System.Drawing.Size(423, 21)
        Me.InputBox105.TabIndex = 4
        Me.InputBox105.Visible_Jednotka = False
        Me.InputBox105.Visible_Popis = False
        Me.InputBox105.Visible_TextBox = False
        '
        'InputBox104
        '
        Me.InputBox104.BackColor = System.Drawing.Color.Transparent
        Me.InputBox104.Location = New System.Drawing.Point(24, 102)
        Me.InputBox104.Name = "InputBox104"
        Me.InputBox104.Size = New System.Drawing.Size(423, 21)
        Me.InputBox104.TabIndex = 3
        Me.InputBox104.Visible_Jednotka = False
        Me.InputBox104.Visible_Popis = False
        Me.InputBox104.Visible_TextBox = False
        '
        'InputBox103
        '
        Me.InputBox103.BackColor = System.Drawing.Color.Transparent
        Me.InputBox103.Location = New System.Drawing.Point(24, 74)
        Me.InputBox103.Name = "InputBox103"
        Me.InputBox103.Size = New System.Drawing.Size(423, 21)
        Me.InputBox103.TabIndex = 2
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
        Me.InputBox101.Visible_Jednotka = False
        Me.InputBox101.Visible_Popis = False
        Me.InputBox101.Visible_TextBox = False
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
        'Panel102
        '
        Me.Panel102.Location = New System.Drawing.Point(6, 6)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(467, 262)
        Me.Panel102.TabIndex = 7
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
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.InputBox4)
        Me.GroupBox2.Controls.Add(Me.InputBox3)
        Me.GroupBox2.Controls.Add(Me.InputBox2)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 105)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 150)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
        '
        'InputBox4
        '
        Me.InputBox4.BackColor = System.Drawing.Color.Transparent
        Me.InputBox4.Location = New System.Drawing.Point(24, 102)
        Me.InputBox4.Name = "InputBox4"
        Me.InputBox4.Size = New System.Drawing.Size(423, 21)
        Me.InputBox4.TabIndex = 3
        Me.InputBox4.Visible_Jednotka = False
        Me.InputBox4.Visible_Popis = False
        Me.InputBox4.Visible_TextBox = False
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(24, 74)
        Me.InputBox3.Name = "InputBox3"
        Me.InputBox3.Size = New System.Drawing.Size(423, 21)
        Me.InputBox3.TabIndex = 2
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
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.InputBox6)
        Me.GroupBox3.Controls.Add(Me.InputBox5)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 270)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 75)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'InputBox6
        '
        Me.InputBox6.BackColor = System.Drawing.Color.Transparent
        Me.InputBox6.Location = New System.Drawing.Point(24, 47)
        Me.InputBox6.Name = "InputBox6"
        Me.InputBox6.Size = New System.Drawing.Size(423, 21)
        Me.InputBox6.TabIndex = 1
        Me.InputBox6.TabStop = False
        Me.InputBox6.Visible_Jednotka = False
        Me.InputBox6.Visible_Popis = False
        Me.InputBox6.Visible_TextBox = False
        '
        'InputBox5
        '
        Me.InputBox5.BackColor = System.Drawing.Color.Transparent
        Me.InputBox5.Location = New System.Drawing.Point(24, 19)
        Me.InputBox5.Name = "InputBox5"
        Me.InputBox5.Size = New System.Drawing.Size(423, 21)
        Me.InputBox5.TabIndex = 0
        Me.InputBox5.TabStop = False
        Me.InputBox5.Visible_Jednotka = False
        Me.InputBox5.Visible_Popis = False
        Me.InputBox5.Visible_TextBox = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(641, 400)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(633, 374)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Plechy M"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(223, 224)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(191, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Neznámá hodnota"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(24, 43)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(467, 241)
        Me.Panel2.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.PictureBox101)
        Me.TabPage2.Controls.Add(Me.GroupBox103)
        Me.TabPage2.Controls.Add(Me.GroupBox102)
        Me.TabPage2.Controls.Add(Me.GroupBox101)
        Me.TabPage2.Controls.Add(Me.Panel102)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(633, 374)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "TabPage2"
        '
        'PictureBox101
        '
        Me.PictureBox101.Image = CType(resources.GetObject("PictureBox101.Image"), System.Drawing.Image)
        Me.PictureBox101.Location = New System.Drawing.Point(300, 250)
        Me.PictureBox101.Name = "PictureBox101"
        Me.PictureBox101.Size = New System.Drawing.Size(160, 98)
        Me.PictureBox101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101.TabIndex = 11
        Me.PictureBox101.TabStop = False
        '
        'GroupBox103
        '
        Me.GroupBox103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox103.Controls.Add(Me.InputBox107)
        Me.GroupBox103.Controls.Add(Me.InputBox106)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 270)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(621, 75)
        Me.GroupBox103.TabIndex = 10
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Výsledek"
        '
        'InputBox107
        '
        Me.InputBox107.BackColor = System.Drawing.Color.Transparent
        Me.InputBox107.Location = New System.Drawing.Point(24, 47)
        Me.InputBox107.Name = "InputBox107"
        Me.InputBox107.Size = New System.Drawing.Size(423, 21)
        Me.InputBox107.TabIndex = 1
        Me.InputBox107.TabStop = False
        Me.InputBox107.Visible_Jednotka = False
        Me.InputBox107.Visible_Popis = False
        Me.InputBox107.Visible_TextBox = False
        '
        'InputBox106
        '
        Me.InputBox106.BackColor = System.Drawing.Color.Transparent
        Me.InputBox106.Location = New System.Drawing.Point(24, 19)
        Me.InputBox106.Name = "InputBox106"
        Me.InputBox106.Size = New System.Drawing.Size(423, 21)
        Me.InputBox106.TabIndex = 0
        Me.InputBox106.TabStop = False
        Me.InputBox106.Visible_Jednotka = False
        Me.InputBox106.Visible_Popis = False
        Me.InputBox106.Visible_TextBox = False
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.GroupBox203)
        Me.TabPage3.Controls.Add(Me.GroupBox202)
        Me.TabPage3.Controls.Add(Me.GroupBox201)
        Me.TabPage3.Controls.Add(Me.Panel202)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(633, 374)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "TabPage3"
        '
        'GroupBox203
        '
        Me.GroupBox203.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox203.Controls.Add(Me.InputBox204)
        Me.GroupBox203.Location = New System.Drawing.Point(6, 282)
        Me.GroupBox203.Name = "GroupBox203"
        Me.GroupBox203.Size = New System.Drawing.Size(621, 75)
        Me.GroupBox203.TabIndex = 5
        Me.GroupBox203.TabStop = False
        Me.GroupBox203.Text = "Výsledek"
        '
        'InputBox204
        '
        Me.InputBox204.BackColor = System.Drawing.Color.Transparent
        Me.InputBox204.Location = New System.Drawing.Point(24, 19)
        Me.InputBox204.Name = "InputBox204"
        Me.InputBox204.Size = New System.Drawing.Size(423, 21)
        Me.InputBox204.TabIndex = 0
        Me.InputBox204.TabStop = False
        Me.InputBox204.Visible_Jednotka = False
        Me.InputBox204.Visible_Popis = False
        Me.InputBox204.Visible_TextBox = False
        '
        'GroupBox202
        '
        Me.GroupBox202.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox202.Controls.Add(Me.InputBox203)
        Me.GroupBox202.Controls.Add(Me.InputBox202)
        Me.GroupBox202.Controls.Add(Me.InputBox201)
        Me.GroupBox202.Location = New System.Drawing.Point(6, 117)
        Me.GroupBox202.Name = "GroupBox202"
        Me.GroupBox202.Size = New System.Drawing.Size(621, 150)
        Me.GroupBox202.TabIndex = 4
        Me.GroupBox202.TabStop = False
        Me.GroupBox202.Text = "Zadání"
        '
        'InputBox203
        '
        Me.InputBox203.BackColor = System.Drawing.Color.Transparent
        Me.InputBox203.Location = New System.Drawing.Point(24, 74)
        Me.InputBox203.Name = "InputBox203"
        Me.InputBox203.Size = New System.Drawing.Size(423, 21)
        Me.InputBox203.TabIndex = 2
        Me.InputBox203.Visible_Jednotka = False
        Me.InputBox203.Visible_Popis = False
        Me.InputBox203.Visible_TextBox = False
        '
        'InputBox202
        '
        Me.InputBox202.BackColor = System.Drawing.Color.Transparent
        Me.InputBox202.Location = New System.Drawing.Point(24, 46)
        Me.InputBox202.Name = "InputBox202"
        Me.InputBox202.Size = New System.Drawing.Size(423, 21)
        Me.InputBox202.TabIndex = 1
        Me.InputBox202.Visible_Jednotka = False
        Me.InputBox202.Visible_Popis = False
        Me.InputBox202.Visible_TextBox = False
        '
        'InputBox201
        '
        Me.InputBox201.BackColor = System.Drawing.Color.Transparent
        Me.InputBox201.Location = New System.Drawing.Point(24, 19)
        Me.InputBox201.Name = "InputBox201"
        Me.InputBox201.Size = New System.Drawing.Size(423, 21)
        Me.InputBox201.TabIndex = 0
        Me.InputBox201.Visible_Jednotka = False
        Me.InputBox201.Visible_Popis = False
        Me.InputBox201.Visible_TextBox = False
        '
        'GroupBox201
        '
        Me.GroupBox201.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox201.Controls.Add(Me.RadioButton202)
        Me.GroupBox201.Controls.Add(Me.RadioButton201)
        Me.GroupBox201.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox201.Name = "GroupBox201"
        Me.GroupBox201.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox201.TabIndex = 3
        Me.GroupBox201.TabStop = False
        Me.GroupBox201.Text = "Neznámá hodnota"
        '
        'RadioButton202
        '
        Me.RadioButton202.AutoSize = True
        Me.RadioButton202.Location = New System.Drawing.Point(24, 43)
        Me.RadioButton202.Name = "RadioButton202"
        Me.RadioButton202.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton202.TabIndex = 1
        Me.RadioButton202.Text = "RadioButton3"
        Me.RadioButton202.UseVisualStyleBackColor = True
        '
        'RadioButton201
        '
        Me.RadioButton201.AutoSize = True
        Me.RadioButton201.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton201.Name = "RadioButton201"
        Me.RadioButton201.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton201.TabIndex = 0
        Me.RadioButton201.Text = "RadioButton4"
        Me.RadioButton201.UseVisualStyleBackColor = True
        '
        'Panel202
        '
        Me.Panel202.Location = New System.Drawing.Point(6, 6)
        Me.Panel202.Name = "Panel202"
        Me.Panel202.Size = New System.Drawing.Size(200, 100)
        Me.Panel202.TabIndex = 6
        '
        'Veliciny_Indukce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 470)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Veliciny_Indukce"
        Me.Text = "Veliciny_Indukce"
        Me.GroupBox101.ResumeLayout(False)
        Me.GroupBox101.PerformLayout()
        Me.GroupBox102.ResumeLayout(False)
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox103.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox203.ResumeLayout(False)
        Me.GroupBox202.ResumeLayout(False)
        Me.GroupBox201.ResumeLayout(False)
        Me.GroupBox201.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
