Partial Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ostatni_Hledani))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.InputBox5 = New EasyElectro.InputBox()
        Me.InputBox4 = New EasyElectro.InputBox()
        Me.InputBox3 = New EasyElectro.InputBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.List3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Stop1 = New System.Windows.Forms.Button()
        Me.Progress1 = New System.Windows.Forms.ProgressBar()
        Me.InputBox2 = New EasyElectro.InputBox()
        Me.List2 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.InputBox1 = New EasyElectro.InputBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox104 = New System.Windows.Forms.GroupBox()
        Me.InputBox108 = New EasyElectro.InputBox()
        Me.InputBox107 = New EasyElectro.InputBox()
        Me.InputBox106 = New EasyElectro.InputBox()
        Me.GroupBox103 = New System.Windows.Forms.GroupBox()
        Me.List103 = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Stop101 = New System.Windows.Forms.Button()
        Me.Progress101 = New System.Windows.Forms.ProgressBar()
        Me.InputBox105 = New EasyElectro.InputBox()
        Me.List102 = New System.Windows.Forms.ListBox()
        Me.List101 = New System.Windows.Forms.ListView()
        Me.GroupBox102 = New System.Windows.Forms.GroupBox()
        Me.InputBox104 = New EasyElectro.InputBox()
        Me.InputBox103 = New EasyElectro.InputBox()
        Me.InputBox102 = New EasyElectro.InputBox()
        Me.InputBox101 = New EasyElectro.InputBox()
        Me.Panel102 = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GeneralIcon = New System.Windows.Forms.PictureBox()
        Me.Line1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ModulIcon = New System.Windows.Forms.PictureBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox104.SuspendLayout()
        Me.GroupBox103.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(641, 384)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(633, 358)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Plechy M"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.InputBox5)
        Me.GroupBox4.Controls.Add(Me.InputBox4)
        Me.GroupBox4.Controls.Add(Me.InputBox3)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 242)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(621, 106)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Výsledek"
        '
        'InputBox5
        '
        Me.InputBox5.BackColor = System.Drawing.Color.Transparent
        Me.InputBox5.Location = New System.Drawing.Point(24, 75)
        Me.InputBox5.Name = "InputBox5"
        Me.InputBox5.Size = New System.Drawing.Size(423, 21)
        Me.InputBox5.TabIndex = 2
        Me.InputBox5.TabStop = False
        Me.InputBox5.Visible_Jednotka = False
        Me.InputBox5.Visible_Popis = False
        Me.InputBox5.Visible_TextBox = False
        '
        'InputBox4
        '
        Me.InputBox4.BackColor = System.Drawing.Color.Transparent
        Me.InputBox4.Location = New System.Drawing.Point(24, 47)
        Me.InputBox4.Name = "InputBox4"
        Me.InputBox4.Size = New System.Drawing.Size(423, 21)
        Me.InputBox4.TabIndex = 1
        Me.InputBox4.TabStop = False
        Me.InputBox4.Visible_Jednotka = False
        Me.InputBox4.Visible_Popis = False
        Me.InputBox4.Visible_TextBox = False
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(24, 19)
        Me.InputBox3.Name = "InputBox3"
        Me.InputBox3.Size = New System.Drawing.Size(423, 21)
        Me.InputBox3.TabIndex = 0
        Me.InputBox3.TabStop = False
        Me.InputBox3.Visible_Jednotka = False
        Me.InputBox3.Visible_Popis = False
        Me.InputBox3.Visible_TextBox = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.List3)
        Me.GroupBox3.Controls.Add(Me.Stop1)
        Me.GroupBox3.Controls.Add(Me.Progress1)
        Me.GroupBox3.Controls.Add(Me.InputBox2)
        Me.GroupBox3.Controls.Add(Me.List2)
        Me.GroupBox3.Controls.Add(Me.List1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 61)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 176)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'List3
        '
        Me.List3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.List3.Location = New System.Drawing.Point(305, 103)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(121, 97)
        Me.List3.TabIndex = 16
        Me.List3.UseCompatibleStateImageBehavior = False
        Me.List3.View = System.Windows.Forms.View.Details
        Me.List3.Visible = False
        '
        'Stop1
        '
        Me.Stop1.Enabled = False
        Me.Stop1.Location = New System.Drawing.Point(433, 18)
        Me.Stop1.Name = "Stop1"
        Me.Stop1.Size = New System.Drawing.Size(75, 23)
        Me.Stop1.TabIndex = 0
        Me.Stop1.Text = "Button1"
        Me.Stop1.UseVisualStyleBackColor = True
        '
        'Progress1
        '
        Me.Progress1.Location = New System.Drawing.Point(245, 19)
        Me.Progress1.Name = "Progress1"
        Me.Progress1.Size = New System.Drawing.Size(140, 20)
        Me.Progress1.Step = 1
        Me.Progress1.TabIndex = 3
        '
        'InputBox2
        '
        Me.InputBox2.BackColor = System.Drawing.Color.Transparent
        Me.InputBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.InputBox2.Location = New System.Drawing.Point(24, 19)
        Me.InputBox2.Name = "InputBox2"
        Me.InputBox2.Size = New System.Drawing.Size(423, 21)
        Me.InputBox2.TabIndex = 14
        Me.InputBox2.TabStop = False
        Me.InputBox2.Visible_Jednotka = False
        Me.InputBox2.Visible_Popis = False
        Me.InputBox2.Visible_TextBox = False
        '
        'List2
        '
        Me.List2.FormattingEnabled = True
        Me.List2.Location = New System.Drawing.Point(433, 54)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(120, 95)
        Me.List2.TabIndex = 1
        Me.List2.TabStop = False
        Me.List2.Visible = False
        '
        'List1
        '
        Me.List1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.List1.FullRowSelect = True
        Me.List1.Location = New System.Drawing.Point(24, 54)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(573, 108)
        Me.List1.TabIndex = 1
        Me.List1.UseCompatibleStateImageBehavior = False
        Me.List1.View = System.Windows.Forms.View.Details
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 50)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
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
        Me.TabPage2.Controls.Add(Me.GroupBox104)
        Me.TabPage2.Controls.Add(Me.GroupBox103)
        Me.TabPage2.Controls.Add(Me.GroupBox102)
        Me.TabPage2.Controls.Add(Me.Panel102)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(633, 358)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "TabPage2"
        '
        'GroupBox104
        '
        Me.GroupBox104.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox104.Controls.Add(Me.InputBox108)
        Me.GroupBox104.Controls.Add(Me.InputBox107)
        Me.GroupBox104.Controls.Add(Me.InputBox106)
        Me.GroupBox104.Location = New System.Drawing.Point(6, 242)
        Me.GroupBox104.Name = "GroupBox104"
        Me.GroupBox104.Size = New System.Drawing.Size(621, 106)
        Me.GroupBox104.TabIndex = 8
        Me.GroupBox104.TabStop = False
        Me.GroupBox104.Text = "Výsledek"
        '
        'InputBox108
        '
        Me.InputBox108.BackColor = System.Drawing.Color.Transparent
        Me.InputBox108.Location = New System.Drawing.Point(24, 75)
        Me.InputBox108.Name = "InputBox108"
        Me.InputBox108.Size = New System.Drawing.Size(423, 21)
        Me.InputBox108.TabIndex = 2
        Me.InputBox108.TabStop = False
        Me.InputBox108.Visible_Jednotka = False
        Me.InputBox108.Visible_Popis = False
        Me.InputBox108.Visible_TextBox = False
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
        'GroupBox103
        '
        Me.GroupBox103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox103.Controls.Add(Me.List103)
        Me.GroupBox103.Controls.Add(Me.Stop101)
        Me.GroupBox103.Controls.Add(Me.Progress101)
        Me.GroupBox103.Controls.Add(Me.InputBox105)
        Me.GroupBox103.Controls.Add(Me.List102)
        Me.GroupBox103.Controls.Add(Me.List101)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 143)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(621, 94)
        Me.GroupBox103.TabIndex = 1
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Výsledek"
        '
        'List103
        '
        Me.List103.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.List103.Location = New System.Drawing.Point(100, 15)
        Me.List103.Name = "List103"
        Me.List103.Size = New System.Drawing.Size(121, 97)
        Me.List103.TabIndex = 19
        Me.List103.UseCompatibleStateImageBehavior = False
        Me.List103.View = System.Windows.Forms.View.Details
        Me.List103.Visible = False
        '
        'Stop101
        '
        Me.Stop101.Enabled = False
        Me.Stop101.Location = New System.Drawing.Point(433, 18)
        Me.Stop101.Name = "Stop101"
        Me.Stop101.Size = New System.Drawing.Size(75, 23)
        Me.Stop101.TabIndex = 0
        Me.Stop101.Text = "Button1"
        Me.Stop101.UseVisualStyleBackColor = True
        '
        'Progress101
        '
        Me.Progress101.Location = New System.Drawing.Point(245, 19)
        Me.Progress101.Name = "Progress101"
        Me.Progress101.Size = New System.Drawing.Size(140, 20)
        Me.Progress101.Step = 1
        Me.Progress101.TabIndex = 16
        '
        'InputBox105
        '
        Me.InputBox105.BackColor = System.Drawing.Color.Transparent
        Me.InputBox105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.InputBox105.Location = New System.Drawing.Point(24, 19)
        Me.InputBox105.Name = "InputBox105"
        Me.InputBox105.Size = New System.Drawing.Size(423, 21)
        Me.InputBox105.TabIndex = 17
        Me.InputBox105.TabStop = False
        Me.InputBox105.Visible_Jednotka = False
        Me.InputBox105.Visible_Popis = False
        Me.InputBox105.Visible_TextBox = False
        '
        'List102
        '
        Me.List102.FormattingEnabled = True
        Me.List102.Location = New System.Drawing.Point(424, 54)
        Me.List102.Name = "List102"
        Me.List102.Size = New System.Drawing.Size(120, 95)
        Me.List102.TabIndex = 1
        Me.List102.TabStop = False
        Me.List102.Visible = False
        '
        'List101
        '
        Me.List101.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.List101.FullRowSelect = True
        Me.List101.Location = New System.Drawing.Point(24, 54)
        Me.List101.Name = "List101"
        Me.List101.Size = New System.Drawing.Size(573, 26)
        Me.List101.TabIndex = 1
        Me.List101.UseCompatibleStateImageBehavior = False
        Me.List101.View = System.Windows.Forms.View.Details
        '
        'GroupBox102
        '
        Me.GroupBox102.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox102.Controls.Add(Me.InputBox104)
        Me.GroupBox102.Controls.Add(Me.InputBox103)
        Me.GroupBox102.Controls.Add(Me.InputBox102)
        Me.GroupBox102.Controls.Add(Me.InputBox101)
        Me.GroupBox102.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(621, 132)
        Me.GroupBox102.TabIndex = 0
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "Zadání"
        '
        'InputBox104
        '
        Me.InputBox104.BackColor = System.Drawing.Color.Transparent
        Me.InputBox104.Location = New System.Drawing.Point(24, 101)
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
        Me.InputBox103.Location = New System.Drawing.Point(24, 73)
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
        'Panel102
        '
        Me.Panel102.Location = New System.Drawing.Point(6, 6)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(467, 262)
        Me.Panel102.TabIndex = 7
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "zamek16.png")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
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
        'GeneralIcon
        '
        Me.GeneralIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeneralIcon.Location = New System.Drawing.Point(614, 1)
        Me.GeneralIcon.Name = "GeneralIcon"
        Me.GeneralIcon.Size = New System.Drawing.Size(48, 48)
        Me.GeneralIcon.TabIndex = 1
        Me.GeneralIcon.TabStop = False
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
        Me.Panel1.TabIndex = 18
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
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Ostatni_Hledani
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 454)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Ostatni_Hledani"
        Me.Text = "Ostatni_Hledani"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox104.ResumeLayout(False)
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox102.ResumeLayout(False)
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InputBox102 As EasyElectro.InputBox
End Class
