Partial Class Zapojeni_Rozsahy
    Inherits System.Windows.Forms.Form

    'POZOR: Následující procedura je vyžadována Návrhovým zobrazením
    'Lze ji upravovat pomocí Návrhového zobrazení. 
    'Neupravujte ji pomocí editoru zdrojového kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Zapojeni_Rozsahy))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox1_4 = New System.Windows.Forms.PictureBox
        Me.PictureBox1_1 = New System.Windows.Forms.PictureBox
        Me.PictureBox1_3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1_2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1_0 = New System.Windows.Forms.PictureBox
        Me.PictureBox2_0 = New System.Windows.Forms.PictureBox
        Me.PictureBox2_4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2_3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2_2 = New System.Windows.Forms.PictureBox
        Me.PictureBox2_1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2_5 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.PictureBox1_5 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PicSmaz1 = New System.Windows.Forms.PictureBox
        Me.PicUber1 = New System.Windows.Forms.PictureBox
        Me.PicPridej1 = New System.Windows.Forms.PictureBox
        Me.Pridat1 = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PictureBox101_5 = New System.Windows.Forms.PictureBox
        Me.PictureBox101_4 = New System.Windows.Forms.PictureBox
        Me.PictureBox101_3 = New System.Windows.Forms.PictureBox
        Me.PictureBox101_2 = New System.Windows.Forms.PictureBox
        Me.PictureBox101_1 = New System.Windows.Forms.PictureBox
        Me.ListView102 = New System.Windows.Forms.ListView
        Me.GroupBox103 = New System.Windows.Forms.GroupBox
        Me.GroupBox102 = New System.Windows.Forms.GroupBox
        Me.PicSmaz101 = New System.Windows.Forms.PictureBox
        Me.PicUber101 = New System.Windows.Forms.PictureBox
        Me.PicPridej101 = New System.Windows.Forms.PictureBox
        Me.Pridat101 = New System.Windows.Forms.Button
        Me.ListView101 = New System.Windows.Forms.ListView
        Me.PictureBox101_0 = New System.Windows.Forms.PictureBox
        Me.Panel102 = New System.Windows.Forms.Panel
        Me.InputBox13 = New EasyElectro.InputBox
        Me.InputBox12 = New EasyElectro.InputBox
        Me.InputBox11 = New EasyElectro.InputBox
        Me.InputBox10 = New EasyElectro.InputBox
        Me.InputBox9 = New EasyElectro.InputBox
        Me.InputBox8 = New EasyElectro.InputBox
        Me.InputBox7 = New EasyElectro.InputBox
        Me.InputBox6 = New EasyElectro.InputBox
        Me.InputBox5 = New EasyElectro.InputBox
        Me.InputBox4 = New EasyElectro.InputBox
        Me.InputBox3 = New EasyElectro.InputBox
        Me.InputBox2 = New EasyElectro.InputBox
        Me.InputBox1 = New EasyElectro.InputBox
        Me.InputBox113 = New EasyElectro.InputBox
        Me.InputBox112 = New EasyElectro.InputBox
        Me.InputBox111 = New EasyElectro.InputBox
        Me.InputBox110 = New EasyElectro.InputBox
        Me.InputBox109 = New EasyElectro.InputBox
        Me.InputBox108 = New EasyElectro.InputBox
        Me.InputBox107 = New EasyElectro.InputBox
        Me.InputBox106 = New EasyElectro.InputBox
        Me.InputBox105 = New EasyElectro.InputBox
        Me.InputBox104 = New EasyElectro.InputBox
        Me.InputBox103 = New EasyElectro.InputBox
        Me.InputBox102 = New EasyElectro.InputBox
        Me.InputBox101 = New EasyElectro.InputBox
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicSmaz1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicUber1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPridej1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox101_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox101_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox101_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox101_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox101_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox103.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        CType(Me.PicSmaz101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicUber101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPridej101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox101_0, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Rozsahy_stupnice.gif")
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
        Me.Panel1.TabIndex = 20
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
        Me.TabControl1.Size = New System.Drawing.Size(641, 674)
        Me.TabControl1.TabIndex = 21
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PictureBox1_4)
        Me.TabPage1.Controls.Add(Me.PictureBox1_1)
        Me.TabPage1.Controls.Add(Me.PictureBox1_3)
        Me.TabPage1.Controls.Add(Me.PictureBox1_2)
        Me.TabPage1.Controls.Add(Me.PictureBox1_0)
        Me.TabPage1.Controls.Add(Me.PictureBox2_0)
        Me.TabPage1.Controls.Add(Me.PictureBox2_4)
        Me.TabPage1.Controls.Add(Me.PictureBox2_3)
        Me.TabPage1.Controls.Add(Me.PictureBox2_2)
        Me.TabPage1.Controls.Add(Me.PictureBox2_1)
        Me.TabPage1.Controls.Add(Me.PictureBox2_5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.ListView2)
        Me.TabPage1.Controls.Add(Me.PictureBox1_5)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(633, 648)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Plechy M"
        '
        'PictureBox1_4
        '
        Me.PictureBox1_4.Image = CType(resources.GetObject("PictureBox1_4.Image"), System.Drawing.Image)
        Me.PictureBox1_4.Location = New System.Drawing.Point(224, 256)
        Me.PictureBox1_4.Name = "PictureBox1_4"
        Me.PictureBox1_4.Size = New System.Drawing.Size(248, 182)
        Me.PictureBox1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1_4.TabIndex = 24
        Me.PictureBox1_4.TabStop = False
        '
        'PictureBox1_1
        '
        Me.PictureBox1_1.Image = CType(resources.GetObject("PictureBox1_1.Image"), System.Drawing.Image)
        Me.PictureBox1_1.Location = New System.Drawing.Point(216, 248)
        Me.PictureBox1_1.Name = "PictureBox1_1"
        Me.PictureBox1_1.Size = New System.Drawing.Size(248, 182)
        Me.PictureBox1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1_1.TabIndex = 23
        Me.PictureBox1_1.TabStop = False
        '
        'PictureBox1_3
        '
        Me.PictureBox1_3.Image = CType(resources.GetObject("PictureBox1_3.Image"), System.Drawing.Image)
        Me.PictureBox1_3.Location = New System.Drawing.Point(208, 240)
        Me.PictureBox1_3.Name = "PictureBox1_3"
        Me.PictureBox1_3.Size = New System.Drawing.Size(248, 182)
        Me.PictureBox1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1_3.TabIndex = 22
        Me.PictureBox1_3.TabStop = False
        '
        'PictureBox1_2
        '
        Me.PictureBox1_2.Image = CType(resources.GetObject("PictureBox1_2.Image"), System.Drawing.Image)
        Me.PictureBox1_2.Location = New System.Drawing.Point(200, 232)
        Me.PictureBox1_2.Name = "PictureBox1_2"
        Me.PictureBox1_2.Size = New System.Drawing.Size(248, 182)
        Me.PictureBox1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1_2.TabIndex = 21
        Me.PictureBox1_2.TabStop = False
        '
        'PictureBox1_0
        '
        Me.PictureBox1_0.Image = CType(resources.GetObject("PictureBox1_0.Image"), System.Drawing.Image)
        Me.PictureBox1_0.Location = New System.Drawing.Point(192, 224)
        Me.PictureBox1_0.Name = "PictureBox1_0"
        Me.PictureBox1_0.Size = New System.Drawing.Size(248, 182)
        Me.PictureBox1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1_0.TabIndex = 20
        Me.PictureBox1_0.TabStop = False
        '
        'PictureBox2_0
        '
        Me.PictureBox2_0.Image = CType(resources.GetObject("PictureBox2_0.Image"), System.Drawing.Image)
        Me.PictureBox2_0.Location = New System.Drawing.Point(225, 254)
        Me.PictureBox2_0.Name = "PictureBox2_0"
        Me.PictureBox2_0.Size = New System.Drawing.Size(246, 186)
        Me.PictureBox2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_0.TabIndex = 19
        Me.PictureBox2_0.TabStop = False
        '
        'PictureBox2_4
        '
        Me.PictureBox2_4.Image = CType(resources.GetObject("PictureBox2_4.Image"), System.Drawing.Image)
        Me.PictureBox2_4.Location = New System.Drawing.Point(217, 246)
        Me.PictureBox2_4.Name = "PictureBox2_4"
        Me.PictureBox2_4.Size = New System.Drawing.Size(246, 186)
        Me.PictureBox2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_4.TabIndex = 18
        Me.PictureBox2_4.TabStop = False
        '
        'PictureBox2_3
        '
        Me.PictureBox2_3.Image = CType(resources.GetObject("PictureBox2_3.Image"), System.Drawing.Image)
        Me.PictureBox2_3.Location = New System.Drawing.Point(209, 238)
        Me.PictureBox2_3.Name = "PictureBox2_3"
        Me.PictureBox2_3.Size = New System.Drawing.Size(246, 186)
        Me.PictureBox2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_3.TabIndex = 17
        Me.PictureBox2_3.TabStop = False
        '
        'PictureBox2_2
        '
        Me.PictureBox2_2.Image = CType(resources.GetObject("PictureBox2_2.Image"), System.Drawing.Image)
        Me.PictureBox2_2.Location = New System.Drawing.Point(201, 230)
        Me.PictureBox2_2.Name = "PictureBox2_2"
        Me.PictureBox2_2.Size = New System.Drawing.Size(246, 186)
        Me.PictureBox2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_2.TabIndex = 16
        Me.PictureBox2_2.TabStop = False
        '
        'PictureBox2_1
        '
        Me.PictureBox2_1.Image = CType(resources.GetObject("PictureBox2_1.Image"), System.Drawing.Image)
        Me.PictureBox2_1.Location = New System.Drawing.Point(193, 222)
        Me.PictureBox2_1.Name = "PictureBox2_1"
        Me.PictureBox2_1.Size = New System.Drawing.Size(246, 186)
        Me.PictureBox2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_1.TabIndex = 15
        Me.PictureBox2_1.TabStop = False
        '
        'PictureBox2_5
        '
        Me.PictureBox2_5.Image = CType(resources.GetObject("PictureBox2_5.Image"), System.Drawing.Image)
        Me.PictureBox2_5.Location = New System.Drawing.Point(193, 424)
        Me.PictureBox2_5.Name = "PictureBox2_5"
        Me.PictureBox2_5.Size = New System.Drawing.Size(246, 186)
        Me.PictureBox2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2_5.TabIndex = 14
        Me.PictureBox2_5.TabStop = False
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
        'ListView2
        '
        Me.ListView2.Location = New System.Drawing.Point(500, 20)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(121, 97)
        Me.ListView2.TabIndex = 12
        Me.ListView2.TabStop = False
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.List
        Me.ListView2.Visible = False
        '
        'PictureBox1_5
        '
        Me.PictureBox1_5.Image = CType(resources.GetObject("PictureBox1_5.Image"), System.Drawing.Image)
        Me.PictureBox1_5.Location = New System.Drawing.Point(329, 26)
        Me.PictureBox1_5.Name = "PictureBox1_5"
        Me.PictureBox1_5.Size = New System.Drawing.Size(248, 182)
        Me.PictureBox1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1_5.TabIndex = 9
        Me.PictureBox1_5.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.InputBox13)
        Me.GroupBox3.Controls.Add(Me.InputBox12)
        Me.GroupBox3.Controls.Add(Me.InputBox11)
        Me.GroupBox3.Controls.Add(Me.InputBox10)
        Me.GroupBox3.Controls.Add(Me.InputBox9)
        Me.GroupBox3.Controls.Add(Me.InputBox8)
        Me.GroupBox3.Controls.Add(Me.InputBox7)
        Me.GroupBox3.Controls.Add(Me.InputBox6)
        Me.GroupBox3.Controls.Add(Me.InputBox5)
        Me.GroupBox3.Controls.Add(Me.InputBox4)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 306)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 280)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.InputBox3)
        Me.GroupBox2.Controls.Add(Me.InputBox2)
        Me.GroupBox2.Controls.Add(Me.PicSmaz1)
        Me.GroupBox2.Controls.Add(Me.PicUber1)
        Me.GroupBox2.Controls.Add(Me.PicPridej1)
        Me.GroupBox2.Controls.Add(Me.Pridat1)
        Me.GroupBox2.Controls.Add(Me.ListView1)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 106)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 204)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
        '
        'PicSmaz1
        '
        Me.PicSmaz1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicSmaz1.Image = CType(resources.GetObject("PicSmaz1.Image"), System.Drawing.Image)
        Me.PicSmaz1.Location = New System.Drawing.Point(389, 162)
        Me.PicSmaz1.Name = "PicSmaz1"
        Me.PicSmaz1.Size = New System.Drawing.Size(28, 28)
        Me.PicSmaz1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicSmaz1.TabIndex = 8
        Me.PicSmaz1.TabStop = False
        '
        'PicUber1
        '
        Me.PicUber1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicUber1.Image = CType(resources.GetObject("PicUber1.Image"), System.Drawing.Image)
        Me.PicUber1.Location = New System.Drawing.Point(389, 132)
        Me.PicUber1.Name = "PicUber1"
        Me.PicUber1.Size = New System.Drawing.Size(28, 28)
        Me.PicUber1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicUber1.TabIndex = 7
        Me.PicUber1.TabStop = False
        '
        'PicPridej1
        '
        Me.PicPridej1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPridej1.Image = CType(resources.GetObject("PicPridej1.Image"), System.Drawing.Image)
        Me.PicPridej1.Location = New System.Drawing.Point(389, 102)
        Me.PicPridej1.Name = "PicPridej1"
        Me.PicPridej1.Size = New System.Drawing.Size(28, 28)
        Me.PicPridej1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicPridej1.TabIndex = 6
        Me.PicPridej1.TabStop = False
        '
        'Pridat1
        '
        Me.Pridat1.Location = New System.Drawing.Point(396, 107)
        Me.Pridat1.Name = "Pridat1"
        Me.Pridat1.Size = New System.Drawing.Size(14, 14)
        Me.Pridat1.TabIndex = 4
        Me.Pridat1.TabStop = False
        Me.Pridat1.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(24, 102)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(360, 87)
        Me.ListView1.TabIndex = 3
        Me.ListView1.TabStop = False
        Me.ListView1.UseCompatibleStateImageBehavior = False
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
        Me.TabPage2.Controls.Add(Me.PictureBox101_5)
        Me.TabPage2.Controls.Add(Me.PictureBox101_4)
        Me.TabPage2.Controls.Add(Me.PictureBox101_3)
        Me.TabPage2.Controls.Add(Me.PictureBox101_2)
        Me.TabPage2.Controls.Add(Me.PictureBox101_1)
        Me.TabPage2.Controls.Add(Me.ListView102)
        Me.TabPage2.Controls.Add(Me.GroupBox103)
        Me.TabPage2.Controls.Add(Me.GroupBox102)
        Me.TabPage2.Controls.Add(Me.PictureBox101_0)
        Me.TabPage2.Controls.Add(Me.Panel102)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(633, 648)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "TabPage2"
        '
        'PictureBox101_5
        '
        Me.PictureBox101_5.Image = CType(resources.GetObject("PictureBox101_5.Image"), System.Drawing.Image)
        Me.PictureBox101_5.Location = New System.Drawing.Point(225, 264)
        Me.PictureBox101_5.Name = "PictureBox101_5"
        Me.PictureBox101_5.Size = New System.Drawing.Size(246, 184)
        Me.PictureBox101_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101_5.TabIndex = 23
        Me.PictureBox101_5.TabStop = False
        '
        'PictureBox101_4
        '
        Me.PictureBox101_4.Image = CType(resources.GetObject("PictureBox101_4.Image"), System.Drawing.Image)
        Me.PictureBox101_4.Location = New System.Drawing.Point(217, 256)
        Me.PictureBox101_4.Name = "PictureBox101_4"
        Me.PictureBox101_4.Size = New System.Drawing.Size(246, 184)
        Me.PictureBox101_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101_4.TabIndex = 22
        Me.PictureBox101_4.TabStop = False
        '
        'PictureBox101_3
        '
        Me.PictureBox101_3.Image = CType(resources.GetObject("PictureBox101_3.Image"), System.Drawing.Image)
        Me.PictureBox101_3.Location = New System.Drawing.Point(209, 248)
        Me.PictureBox101_3.Name = "PictureBox101_3"
        Me.PictureBox101_3.Size = New System.Drawing.Size(246, 184)
        Me.PictureBox101_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101_3.TabIndex = 21
        Me.PictureBox101_3.TabStop = False
        '
        'PictureBox101_2
        '
        Me.PictureBox101_2.Image = CType(resources.GetObject("PictureBox101_2.Image"), System.Drawing.Image)
        Me.PictureBox101_2.Location = New System.Drawing.Point(201, 240)
        Me.PictureBox101_2.Name = "PictureBox101_2"
        Me.PictureBox101_2.Size = New System.Drawing.Size(246, 184)
        Me.PictureBox101_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101_2.TabIndex = 20
        Me.PictureBox101_2.TabStop = False
        '
        'PictureBox101_1
        '
        Me.PictureBox101_1.Image = CType(resources.GetObject("PictureBox101_1.Image"), System.Drawing.Image)
        Me.PictureBox101_1.Location = New System.Drawing.Point(193, 232)
        Me.PictureBox101_1.Name = "PictureBox101_1"
        Me.PictureBox101_1.Size = New System.Drawing.Size(246, 184)
        Me.PictureBox101_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101_1.TabIndex = 19
        Me.PictureBox101_1.TabStop = False
        '
        'ListView102
        '
        Me.ListView102.Location = New System.Drawing.Point(480, 20)
        Me.ListView102.Name = "ListView102"
        Me.ListView102.Size = New System.Drawing.Size(121, 97)
        Me.ListView102.TabIndex = 18
        Me.ListView102.TabStop = False
        Me.ListView102.UseCompatibleStateImageBehavior = False
        Me.ListView102.View = System.Windows.Forms.View.List
        Me.ListView102.Visible = False
        '
        'GroupBox103
        '
        Me.GroupBox103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox103.Controls.Add(Me.InputBox113)
        Me.GroupBox103.Controls.Add(Me.InputBox112)
        Me.GroupBox103.Controls.Add(Me.InputBox111)
        Me.GroupBox103.Controls.Add(Me.InputBox110)
        Me.GroupBox103.Controls.Add(Me.InputBox109)
        Me.GroupBox103.Controls.Add(Me.InputBox108)
        Me.GroupBox103.Controls.Add(Me.InputBox107)
        Me.GroupBox103.Controls.Add(Me.InputBox106)
        Me.GroupBox103.Controls.Add(Me.InputBox105)
        Me.GroupBox103.Controls.Add(Me.InputBox104)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 253)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(621, 355)
        Me.GroupBox103.TabIndex = 17
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Výsledek"
        '
        'GroupBox102
        '
        Me.GroupBox102.Controls.Add(Me.InputBox103)
        Me.GroupBox102.Controls.Add(Me.InputBox102)
        Me.GroupBox102.Controls.Add(Me.PicSmaz101)
        Me.GroupBox102.Controls.Add(Me.PicUber101)
        Me.GroupBox102.Controls.Add(Me.PicPridej101)
        Me.GroupBox102.Controls.Add(Me.Pridat101)
        Me.GroupBox102.Controls.Add(Me.ListView101)
        Me.GroupBox102.Controls.Add(Me.InputBox101)
        Me.GroupBox102.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(621, 204)
        Me.GroupBox102.TabIndex = 16
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "Zadání"
        '
        'PicSmaz101
        '
        Me.PicSmaz101.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicSmaz101.Image = CType(resources.GetObject("PicSmaz101.Image"), System.Drawing.Image)
        Me.PicSmaz101.Location = New System.Drawing.Point(389, 162)
        Me.PicSmaz101.Name = "PicSmaz101"
        Me.PicSmaz101.Size = New System.Drawing.Size(28, 28)
        Me.PicSmaz101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicSmaz101.TabIndex = 8
        Me.PicSmaz101.TabStop = False
        '
        'PicUber101
        '
        Me.PicUber101.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicUber101.Image = CType(resources.GetObject("PicUber101.Image"), System.Drawing.Image)
        Me.PicUber101.Location = New System.Drawing.Point(389, 132)
        Me.PicUber101.Name = "PicUber101"
        Me.PicUber101.Size = New System.Drawing.Size(28, 28)
        Me.PicUber101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicUber101.TabIndex = 7
        Me.PicUber101.TabStop = False
        '
        'PicPridej101
        '
        Me.PicPridej101.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicPridej101.Image = CType(resources.GetObject("PicPridej101.Image"), System.Drawing.Image)
        Me.PicPridej101.Location = New System.Drawing.Point(389, 102)
        Me.PicPridej101.Name = "PicPridej101"
        Me.PicPridej101.Size = New System.Drawing.Size(28, 28)
        Me.PicPridej101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicPridej101.TabIndex = 6
        Me.PicPridej101.TabStop = False
        '
        'Pridat101
        '
        Me.Pridat101.Location = New System.Drawing.Point(396, 107)
        Me.Pridat101.Name = "Pridat101"
        Me.Pridat101.Size = New System.Drawing.Size(14, 14)
        Me.Pridat101.TabIndex = 4
        Me.Pridat101.TabStop = False
        Me.Pridat101.UseVisualStyleBackColor = True
        '
        'ListView101
        '
        Me.ListView101.LargeImageList = Me.ImageList1
        Me.ListView101.Location = New System.Drawing.Point(24, 102)
        Me.ListView101.Name = "ListView101"
        Me.ListView101.Size = New System.Drawing.Size(360, 87)
        Me.ListView101.TabIndex = 3
        Me.ListView101.TabStop = False
        Me.ListView101.UseCompatibleStateImageBehavior = False
        '
        'PictureBox101_0
        '
        Me.PictureBox101_0.Image = CType(resources.GetObject("PictureBox101_0.Image"), System.Drawing.Image)
        Me.PictureBox101_0.Location = New System.Drawing.Point(300, 300)
        Me.PictureBox101_0.Name = "PictureBox101_0"
        Me.PictureBox101_0.Size = New System.Drawing.Size(246, 184)
        Me.PictureBox101_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101_0.TabIndex = 15
        Me.PictureBox101_0.TabStop = False
        '
        'Panel102
        '
        Me.Panel102.Location = New System.Drawing.Point(6, 6)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(467, 262)
        Me.Panel102.TabIndex = 7
        '
        'InputBox13
        '
        Me.InputBox13.BackColor = System.Drawing.Color.Transparent
        Me.InputBox13.Location = New System.Drawing.Point(24, 271)
        Me.InputBox13.Name = "InputBox13"
        Me.InputBox13.Size = New System.Drawing.Size(423, 21)
        Me.InputBox13.TabIndex = 9
        Me.InputBox13.TabStop = False
        Me.InputBox13.Visible_Jednotka = False
        Me.InputBox13.Visible_Popis = False
        Me.InputBox13.Visible_TextBox = False
        '
        'InputBox12
        '
        Me.InputBox12.BackColor = System.Drawing.Color.Transparent
        Me.InputBox12.Location = New System.Drawing.Point(24, 243)
        Me.InputBox12.Name = "InputBox12"
        Me.InputBox12.Size = New System.Drawing.Size(423, 21)
        Me.InputBox12.TabIndex = 8
        Me.InputBox12.TabStop = False
        Me.InputBox12.Visible_Jednotka = False
        Me.InputBox12.Visible_Popis = False
        Me.InputBox12.Visible_TextBox = False
        '
        'InputBox11
        '
        Me.InputBox11.BackColor = System.Drawing.Color.Transparent
        Me.InputBox11.Location = New System.Drawing.Point(24, 215)
        Me.InputBox11.Name = "InputBox11"
        Me.InputBox11.Size = New System.Drawing.Size(423, 21)
        Me.InputBox11.TabIndex = 7
        Me.InputBox11.TabStop = False
        Me.InputBox11.Visible_Jednotka = False
        Me.InputBox11.Visible_Popis = False
        Me.InputBox11.Visible_TextBox = False
        '
        'InputBox10
        '
        Me.InputBox10.BackColor = System.Drawing.Color.Transparent
        Me.InputBox10.Location = New System.Drawing.Point(24, 187)
        Me.InputBox10.Name = "InputBox10"
        Me.InputBox10.Size = New System.Drawing.Size(423, 21)
        Me.InputBox10.TabIndex = 6
        Me.InputBox10.TabStop = False
        Me.InputBox10.Visible_Jednotka = False
        Me.InputBox10.Visible_Popis = False
        Me.InputBox10.Visible_TextBox = False
        '
        'InputBox9
        '
        Me.InputBox9.BackColor = System.Drawing.Color.Transparent
        Me.InputBox9.Location = New System.Drawing.Point(24, 159)
        Me.InputBox9.Name = "InputBox9"
        Me.InputBox9.Size = New System.Drawing.Size(423, 21)
        Me.InputBox9.TabIndex = 5
        Me.InputBox9.TabStop = False
        Me.InputBox9.Visible_Jednotka = False
        Me.InputBox9.Visible_Popis = False
        Me.InputBox9.Visible_TextBox = False
        '
        'InputBox8
        '
        Me.InputBox8.BackColor = System.Drawing.Color.Transparent
        Me.InputBox8.Location = New System.Drawing.Point(24, 131)
        Me.InputBox8.Name = "InputBox8"
        Me.InputBox8.Size = New System.Drawing.Size(423, 21)
        Me.InputBox8.TabIndex = 4
        Me.InputBox8.TabStop = False
        Me.InputBox8.Visible_Jednotka = False
        Me.InputBox8.Visible_Popis = False
        Me.InputBox8.Visible_TextBox = False
        '
        'InputBox7
        '
        Me.InputBox7.BackColor = System.Drawing.Color.Transparent
        Me.InputBox7.Location = New System.Drawing.Point(24, 103)
        Me.InputBox7.Name = "InputBox7"
        Me.InputBox7.Size = New System.Drawing.Size(423, 21)
        Me.InputBox7.TabIndex = 3
        Me.InputBox7.TabStop = False
        Me.InputBox7.Visible_Jednotka = False
        Me.InputBox7.Visible_Popis = False
        Me.InputBox7.Visible_TextBox = False
        '
        'InputBox6
        '
        Me.InputBox6.BackColor = System.Drawing.Color.Transparent
        Me.InputBox6.Location = New System.Drawing.Point(24, 75)
        Me.InputBox6.Name = "InputBox6"
        Me.InputBox6.Size = New System.Drawing.Size(423, 21)
        Me.InputBox6.TabIndex = 2
        Me.InputBox6.TabStop = False
        Me.InputBox6.Visible_Jednotka = False
        Me.InputBox6.Visible_Popis = False
        Me.InputBox6.Visible_TextBox = False
        '
        'InputBox5
        '
        Me.InputBox5.BackColor = System.Drawing.Color.Transparent
        Me.InputBox5.Location = New System.Drawing.Point(24, 47)
        Me.InputBox5.Name = "InputBox5"
        Me.InputBox5.Size = New System.Drawing.Size(423, 21)
        Me.InputBox5.TabIndex = 1
        Me.InputBox5.TabStop = False
        Me.InputBox5.Visible_Jednotka = False
        Me.InputBox5.Visible_Popis = False
        Me.InputBox5.Visible_TextBox = False
        '
        'InputBox4
        '
        Me.InputBox4.BackColor = System.Drawing.Color.Transparent
        Me.InputBox4.Location = New System.Drawing.Point(24, 19)
        Me.InputBox4.Name = "InputBox4"
        Me.InputBox4.Size = New System.Drawing.Size(423, 21)
        Me.InputBox4.TabIndex = 0
        Me.InputBox4.TabStop = False
        Me.InputBox4.Visible_Jednotka = False
        Me.InputBox4.Visible_Popis = False
        Me.InputBox4.Visible_TextBox = False
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(24, 75)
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
        Me.InputBox2.Location = New System.Drawing.Point(24, 47)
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
        'InputBox113
        '
        Me.InputBox113.BackColor = System.Drawing.Color.Transparent
        Me.InputBox113.Location = New System.Drawing.Point(24, 271)
        Me.InputBox113.Name = "InputBox113"
        Me.InputBox113.Size = New System.Drawing.Size(423, 21)
        Me.InputBox113.TabIndex = 9
        Me.InputBox113.TabStop = False
        Me.InputBox113.Visible_Jednotka = False
        Me.InputBox113.Visible_Popis = False
        Me.InputBox113.Visible_TextBox = False
        '
        'InputBox112
        '
        Me.InputBox112.BackColor = System.Drawing.Color.Transparent
        Me.InputBox112.Location = New System.Drawing.Point(24, 243)
        Me.InputBox112.Name = "InputBox112"
        Me.InputBox112.Size = New System.Drawing.Size(423, 21)
        Me.InputBox112.TabIndex = 8
        Me.InputBox112.TabStop = False
        Me.InputBox112.Visible_Jednotka = False
        Me.InputBox112.Visible_Popis = False
        Me.InputBox112.Visible_TextBox = False
        '
        'InputBox111
        '
        Me.InputBox111.BackColor = System.Drawing.Color.Transparent
        Me.InputBox111.Location = New System.Drawing.Point(24, 215)
        Me.InputBox111.Name = "InputBox111"
        Me.InputBox111.Size = New System.Drawing.Size(423, 21)
        Me.InputBox111.TabIndex = 7
        Me.InputBox111.TabStop = False
        Me.InputBox111.Visible_Jednotka = False
        Me.InputBox111.Visible_Popis = False
        Me.InputBox111.Visible_TextBox = False
        '
        'InputBox110
        '
        Me.InputBox110.BackColor = System.Drawing.Color.Transparent
        Me.InputBox110.Location = New System.Drawing.Point(24, 187)
        Me.InputBox110.Name = "InputBox110"
        Me.InputBox110.Size = New System.Drawing.Size(423, 21)
        Me.InputBox110.TabIndex = 6
        Me.InputBox110.TabStop = False
        Me.InputBox110.Visible_Jednotka = False
        Me.InputBox110.Visible_Popis = False
        Me.InputBox110.Visible_TextBox = False
        '
        'InputBox109
        '
        Me.InputBox109.BackColor = System.Drawing.Color.Transparent
        Me.InputBox109.Location = New System.Drawing.Point(24, 159)
        Me.InputBox109.Name = "InputBox109"
        Me.InputBox109.Size = New System.Drawing.Size(423, 21)
        Me.InputBox109.TabIndex = 5
        Me.InputBox109.TabStop = False
        Me.InputBox109.Visible_Jednotka = False
        Me.InputBox109.Visible_Popis = False
        Me.InputBox109.Visible_TextBox = False
        '
        'InputBox108
        '
        Me.InputBox108.BackColor = System.Drawing.Color.Transparent
        Me.InputBox108.Location = New System.Drawing.Point(24, 131)
        Me.InputBox108.Name = "InputBox108"
        Me.InputBox108.Size = New System.Drawing.Size(423, 21)
        Me.InputBox108.TabIndex = 4
        Me.InputBox108.TabStop = False
        Me.InputBox108.Visible_Jednotka = False
        Me.InputBox108.Visible_Popis = False
        Me.InputBox108.Visible_TextBox = False
        '
        'InputBox107
        '
        Me.InputBox107.BackColor = System.Drawing.Color.Transparent
        Me.InputBox107.Location = New System.Drawing.Point(24, 103)
        Me.InputBox107.Name = "InputBox107"
        Me.InputBox107.Size = New System.Drawing.Size(423, 21)
        Me.InputBox107.TabIndex = 3
        Me.InputBox107.TabStop = False
        Me.InputBox107.Visible_Jednotka = False
        Me.InputBox107.Visible_Popis = False
        Me.InputBox107.Visible_TextBox = False
        '
        'InputBox106
        '
        Me.InputBox106.BackColor = System.Drawing.Color.Transparent
        Me.InputBox106.Location = New System.Drawing.Point(24, 75)
        Me.InputBox106.Name = "InputBox106"
        Me.InputBox106.Size = New System.Drawing.Size(423, 21)
        Me.InputBox106.TabIndex = 2
        Me.InputBox106.TabStop = False
        Me.InputBox106.Visible_Jednotka = False
        Me.InputBox106.Visible_Popis = False
        Me.InputBox106.Visible_TextBox = False
        '
        'InputBox105
        '
        Me.InputBox105.BackColor = System.Drawing.Color.Transparent
        Me.InputBox105.Location = New System.Drawing.Point(24, 47)
        Me.InputBox105.Name = "InputBox105"
        Me.InputBox105.Size = New System.Drawing.Size(423, 21)
        Me.InputBox105.TabIndex = 1
        Me.InputBox105.TabStop = False
        Me.InputBox105.Visible_Jednotka = False
        Me.InputBox105.Visible_Popis = False
        Me.InputBox105.Visible_TextBox = False
        '
        'InputBox104
        '
        Me.InputBox104.BackColor = System.Drawing.Color.Transparent
        Me.InputBox104.Location = New System.Drawing.Point(24, 19)
        Me.InputBox104.Name = "InputBox104"
        Me.InputBox104.Size = New System.Drawing.Size(423, 21)
        Me.InputBox104.TabIndex = 0
        Me.InputBox104.TabStop = False
        Me.InputBox104.Visible_Jednotka = False
        Me.InputBox104.Visible_Popis = False
        Me.InputBox104.Visible_TextBox = False
        '
        'InputBox103
        '
        Me.InputBox103.BackColor = System.Drawing.Color.Transparent
        Me.InputBox103.Location = New System.Drawing.Point(24, 75)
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
        Me.InputBox102.Location = New System.Drawing.Point(24, 47)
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
        'Zapojeni_Rozsahy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 744)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Zapojeni_Rozsahy"
        Me.Text = "Zapojeni_Rozsahy"
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicSmaz1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicUber1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPridej1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox101_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox101_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox101_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox101_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox101_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox102.ResumeLayout(False)
        Me.GroupBox102.PerformLayout()
        CType(Me.PicSmaz101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicUber101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPridej101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox101_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
