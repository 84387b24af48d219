Partial Class Zapojeni_Usmernovace
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.InputBox1 = New EasyElectro.InputBox
        Me.InputBox2 = New EasyElectro.InputBox
        Me.InputBox3 = New EasyElectro.InputBox
        Me.InputBox4 = New EasyElectro.InputBox
        Me.InputBox5 = New EasyElectro.InputBox
        Me.InputBox6 = New EasyElectro.InputBox
        Me.InputBox7 = New EasyElectro.InputBox
        Me.InputBox8 = New EasyElectro.InputBox
        Me.InputBox9 = New EasyElectro.InputBox
        Me.InputBox10 = New EasyElectro.InputBox
        Me.InputBox11 = New EasyElectro.InputBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel102 = New System.Windows.Forms.Panel
        Me.GroupBox101 = New System.Windows.Forms.GroupBox
        Me.GroupBox102 = New System.Windows.Forms.GroupBox
        Me.GroupBox103 = New System.Windows.Forms.GroupBox
        Me.RadioButton101 = New System.Windows.Forms.RadioButton
        Me.RadioButton102 = New System.Windows.Forms.RadioButton
        Me.CheckBox101 = New System.Windows.Forms.CheckBox
        Me.CheckBox102 = New System.Windows.Forms.CheckBox
        Me.InputBox101 = New EasyElectro.InputBox
        Me.InputBox102 = New EasyElectro.InputBox
        Me.InputBox103 = New EasyElectro.InputBox
        Me.InputBox104 = New EasyElectro.InputBox
        Me.InputBox105 = New EasyElectro.InputBox
        Me.InputBox106 = New EasyElectro.InputBox
        Me.InputBox107 = New EasyElectro.InputBox
        Me.InputBox108 = New EasyElectro.InputBox
        Me.InputBox109 = New EasyElectro.InputBox
        Me.InputBox110 = New EasyElectro.InputBox
        Me.InputBox111 = New EasyElectro.InputBox
        Me.PictureBox101 = New System.Windows.Forms.PictureBox
        Me.PictureBox102 = New System.Windows.Forms.PictureBox
        Me.PictureBox103 = New System.Windows.Forms.PictureBox
        Me.PictureBox104 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel202 = New System.Windows.Forms.Panel
        Me.GroupBox201 = New System.Windows.Forms.GroupBox
        Me.GroupBox202 = New System.Windows.Forms.GroupBox
        Me.GroupBox203 = New System.Windows.Forms.GroupBox
        Me.RadioButton201 = New System.Windows.Forms.RadioButton
        Me.RadioButton202 = New System.Windows.Forms.RadioButton
        Me.CheckBox201 = New System.Windows.Forms.CheckBox
        Me.CheckBox202 = New System.Windows.Forms.CheckBox
        Me.InputBox201 = New EasyElectro.InputBox
        Me.InputBox202 = New EasyElectro.InputBox
        Me.InputBox203 = New EasyElectro.InputBox
        Me.InputBox204 = New EasyElectro.InputBox
        Me.InputBox205 = New EasyElectro.InputBox
        Me.InputBox206 = New EasyElectro.InputBox
        Me.InputBox207 = New EasyElectro.InputBox
        Me.InputBox208 = New EasyElectro.InputBox
        Me.InputBox209 = New EasyElectro.InputBox
        Me.InputBox210 = New EasyElectro.InputBox
        Me.InputBox211 = New EasyElectro.InputBox
        Me.PictureBox201 = New System.Windows.Forms.PictureBox
        Me.PictureBox202 = New System.Windows.Forms.PictureBox
        Me.PictureBox203 = New System.Windows.Forms.PictureBox
        Me.PictureBox204 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel302 = New System.Windows.Forms.Panel
        Me.GroupBox301 = New System.Windows.Forms.GroupBox
        Me.GroupBox302 = New System.Windows.Forms.GroupBox
        Me.GroupBox303 = New System.Windows.Forms.GroupBox
        Me.RadioButton301 = New System.Windows.Forms.RadioButton
        Me.RadioButton302 = New System.Windows.Forms.RadioButton
        Me.CheckBox301 = New System.Windows.Forms.CheckBox
        Me.CheckBox302 = New System.Windows.Forms.CheckBox
        Me.InputBox301 = New EasyElectro.InputBox
        Me.InputBox302 = New EasyElectro.InputBox
        Me.InputBox303 = New EasyElectro.InputBox
        Me.InputBox304 = New EasyElectro.InputBox
        Me.InputBox305 = New EasyElectro.InputBox
        Me.InputBox306 = New EasyElectro.InputBox
        Me.InputBox307 = New EasyElectro.InputBox
        Me.InputBox308 = New EasyElectro.InputBox
        Me.InputBox309 = New EasyElectro.InputBox
        Me.InputBox310 = New EasyElectro.InputBox
        Me.InputBox311 = New EasyElectro.InputBox
        Me.PictureBox301 = New System.Windows.Forms.PictureBox
        Me.PictureBox302 = New System.Windows.Forms.PictureBox
        Me.PictureBox303 = New System.Windows.Forms.PictureBox
        Me.PictureBox304 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(714, 50)
        Me.Panel1.TabIndex = 0
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line1.Location = New System.Drawing.Point(46, 40)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(613, 1)
        Me.Line1.TabStop = False
        '
        'ModulIcon
        '
        Me.ModulIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ModulIcon.Location = New System.Drawing.Point(6, 5)
        Me.ModulIcon.Name = "ModulIcon"
        Me.ModulIcon.Size = New System.Drawing.Size(40, 40)
        Me.ModulIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ModulIcon.TabStop = False
        '
        'GeneralIcon
        '
        Me.GeneralIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeneralIcon.Location = New System.Drawing.Point(663, 1)
        Me.GeneralIcon.Name = "GeneralIcon"
        Me.GeneralIcon.Size = New System.Drawing.Size(48, 48)
        Me.GeneralIcon.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(607, 25)
        Me.Label1.Text = "Label1"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 56)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(690, 464)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(682, 438)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Jednocestný"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(620, 690)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton1.TabIndex = 0
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(24, 43)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton2.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Controls.Add(Me.InputBox2)
        Me.GroupBox2.Controls.Add(Me.InputBox3)
        Me.GroupBox2.Controls.Add(Me.InputBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 82)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(600, 176)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'InputBox1
        '
        Me.InputBox1.BackColor = System.Drawing.Color.Transparent
        Me.InputBox1.Location = New System.Drawing.Point(8, 19)
        Me.InputBox1.Name = "InputBox1"
        Me.InputBox1.Size = New System.Drawing.Size(423, 21)
        Me.InputBox1.TabIndex = 0
        '
        'InputBox2
        '
        Me.InputBox2.BackColor = System.Drawing.Color.Transparent
        Me.InputBox2.Location = New System.Drawing.Point(8, 46)
        Me.InputBox2.Name = "InputBox2"
        Me.InputBox2.Size = New System.Drawing.Size(423, 21)
        Me.InputBox2.TabIndex = 1
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(8, 73)
        Me.InputBox3.Name = "InputBox3"
        Me.InputBox3.Size = New System.Drawing.Size(423, 21)
        Me.InputBox3.TabIndex = 2
        '
        'InputBox4
        '
        Me.InputBox4.BackColor = System.Drawing.Color.Transparent
        Me.InputBox4.Location = New System.Drawing.Point(8, 100)
        Me.InputBox4.Name = "InputBox4"
        Me.InputBox4.Size = New System.Drawing.Size(423, 21)
        Me.InputBox4.TabIndex = 3
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox1.TabIndex = 4
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox2.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.InputBox5)
        Me.GroupBox3.Controls.Add(Me.InputBox6)
        Me.GroupBox3.Controls.Add(Me.InputBox7)
        Me.GroupBox3.Controls.Add(Me.InputBox8)
        Me.GroupBox3.Controls.Add(Me.InputBox9)
        Me.GroupBox3.Controls.Add(Me.InputBox10)
        Me.GroupBox3.Controls.Add(Me.InputBox11)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(600, 208)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'InputBox5
        '
        Me.InputBox5.BackColor = System.Drawing.Color.Transparent
        Me.InputBox5.Location = New System.Drawing.Point(8, 19)
        Me.InputBox5.Name = "InputBox5"
        Me.InputBox5.Size = New System.Drawing.Size(423, 21)
        Me.InputBox5.TabIndex = 0
        '
        'InputBox6
        '
        Me.InputBox6.BackColor = System.Drawing.Color.Transparent
        Me.InputBox6.Location = New System.Drawing.Point(8, 46)
        Me.InputBox6.Name = "InputBox6"
        Me.InputBox6.Size = New System.Drawing.Size(423, 21)
        Me.InputBox6.TabIndex = 1
        '
        'InputBox7
        '
        Me.InputBox7.BackColor = System.Drawing.Color.Transparent
        Me.InputBox7.Location = New System.Drawing.Point(8, 73)
        Me.InputBox7.Name = "InputBox7"
        Me.InputBox7.Size = New System.Drawing.Size(423, 21)
        Me.InputBox7.TabIndex = 2
        '
        'InputBox8
        '
        Me.InputBox8.BackColor = System.Drawing.Color.Transparent
        Me.InputBox8.Location = New System.Drawing.Point(8, 100)
        Me.InputBox8.Name = "InputBox8"
        Me.InputBox8.Size = New System.Drawing.Size(423, 21)
        Me.InputBox8.TabIndex = 3
        '
        'InputBox9
        '
        Me.InputBox9.BackColor = System.Drawing.Color.Transparent
        Me.InputBox9.Location = New System.Drawing.Point(8, 127)
        Me.InputBox9.Name = "InputBox9"
        Me.InputBox9.Size = New System.Drawing.Size(423, 21)
        Me.InputBox9.TabIndex = 4
        '
        'InputBox10
        '
        Me.InputBox10.BackColor = System.Drawing.Color.Transparent
        Me.InputBox10.Location = New System.Drawing.Point(8, 154)
        Me.InputBox10.Name = "InputBox10"
        Me.InputBox10.Size = New System.Drawing.Size(423, 21)
        Me.InputBox10.TabIndex = 5
        '
        'InputBox11
        '
        Me.InputBox11.BackColor = System.Drawing.Color.Transparent
        Me.InputBox11.Location = New System.Drawing.Point(8, 181)
        Me.InputBox11.Name = "InputBox11"
        Me.InputBox11.Size = New System.Drawing.Size(423, 21)
        Me.InputBox11.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.Panel102)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(682, 438)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dvoucestný"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel102
        '
        Me.Panel102.Controls.Add(Me.GroupBox101)
        Me.Panel102.Controls.Add(Me.GroupBox102)
        Me.Panel102.Controls.Add(Me.GroupBox103)
        Me.Panel102.Controls.Add(Me.PictureBox101)
        Me.Panel102.Controls.Add(Me.PictureBox102)
        Me.Panel102.Controls.Add(Me.PictureBox103)
        Me.Panel102.Controls.Add(Me.PictureBox104)
        Me.Panel102.Location = New System.Drawing.Point(0, 0)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(620, 690)
        Me.Panel102.TabIndex = 0
        '
        'GroupBox101
        '
        Me.GroupBox101.Controls.Add(Me.RadioButton101)
        Me.GroupBox101.Controls.Add(Me.RadioButton102)
        Me.GroupBox101.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox101.Name = "GroupBox101"
        Me.GroupBox101.Size = New System.Drawing.Size(600, 70)
        Me.GroupBox101.TabIndex = 0
        Me.GroupBox101.TabStop = False
        '
        'RadioButton101
        '
        Me.RadioButton101.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton101.TabIndex = 0
        '
        'RadioButton102
        '
        Me.RadioButton102.Location = New System.Drawing.Point(24, 43)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton102.TabIndex = 1
        '
        'GroupBox102
        '
        Me.GroupBox102.Controls.Add(Me.InputBox101)
        Me.GroupBox102.Controls.Add(Me.InputBox102)
        Me.GroupBox102.Controls.Add(Me.InputBox103)
        Me.GroupBox102.Controls.Add(Me.InputBox104)
        Me.GroupBox102.Controls.Add(Me.CheckBox101)
        Me.GroupBox102.Controls.Add(Me.CheckBox102)
        Me.GroupBox102.Location = New System.Drawing.Point(6, 82)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(600, 176)
        Me.GroupBox102.TabIndex = 1
        Me.GroupBox102.TabStop = False
        '
        'InputBox101
        '
        Me.InputBox101.BackColor = System.Drawing.Color.Transparent
        Me.InputBox101.Location = New System.Drawing.Point(8, 19)
        Me.InputBox101.Name = "InputBox101"
        Me.InputBox101.Size = New System.Drawing.Size(423, 21)
        Me.InputBox101.TabIndex = 0
        '
        'InputBox102
        '
        Me.InputBox102.BackColor = System.Drawing.Color.Transparent
        Me.InputBox102.Location = New System.Drawing.Point(8, 46)
        Me.InputBox102.Name = "InputBox102"
        Me.InputBox102.Size = New System.Drawing.Size(423, 21)
        Me.InputBox102.TabIndex = 1
        '
        'InputBox103
        '
        Me.InputBox103.BackColor = System.Drawing.Color.Transparent
        Me.InputBox103.Location = New System.Drawing.Point(8, 73)
        Me.InputBox103.Name = "InputBox103"
        Me.InputBox103.Size = New System.Drawing.Size(423, 21)
        Me.InputBox103.TabIndex = 2
        '
        'InputBox104
        '
        Me.InputBox104.BackColor = System.Drawing.Color.Transparent
        Me.InputBox104.Location = New System.Drawing.Point(8, 100)
        Me.InputBox104.Name = "InputBox104"
        Me.InputBox104.Size = New System.Drawing.Size(423, 21)
        Me.InputBox104.TabIndex = 3
        '
        'CheckBox101
        '
        Me.CheckBox101.AutoSize = True
        Me.CheckBox101.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox101.Name = "CheckBox101"
        Me.CheckBox101.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox101.TabIndex = 4
        '
        'CheckBox102
        '
        Me.CheckBox102.AutoSize = True
        Me.CheckBox102.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox102.Name = "CheckBox102"
        Me.CheckBox102.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox102.TabIndex = 5
        '
        'GroupBox103
        '
        Me.GroupBox103.Controls.Add(Me.InputBox105)
        Me.GroupBox103.Controls.Add(Me.InputBox106)
        Me.GroupBox103.Controls.Add(Me.InputBox107)
        Me.GroupBox103.Controls.Add(Me.InputBox108)
        Me.GroupBox103.Controls.Add(Me.InputBox109)
        Me.GroupBox103.Controls.Add(Me.InputBox110)
        Me.GroupBox103.Controls.Add(Me.InputBox111)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 264)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(600, 208)
        Me.GroupBox103.TabIndex = 2
        Me.GroupBox103.TabStop = False
        '
        'InputBox105
        '
        Me.InputBox105.BackColor = System.Drawing.Color.Transparent
        Me.InputBox105.Location = New System.Drawing.Point(8, 19)
        Me.InputBox105.Name = "InputBox105"
        Me.InputBox105.Size = New System.Drawing.Size(423, 21)
        Me.InputBox105.TabIndex = 0
        '
        'InputBox106
        '
        Me.InputBox106.BackColor = System.Drawing.Color.Transparent
        Me.InputBox106.Location = New System.Drawing.Point(8, 46)
        Me.InputBox106.Name = "InputBox106"
        Me.InputBox106.Size = New System.Drawing.Size(423, 21)
        Me.InputBox106.TabIndex = 1
        '
        'InputBox107
        '
        Me.InputBox107.BackColor = System.Drawing.Color.Transparent
        Me.InputBox107.Location = New System.Drawing.Point(8, 73)
        Me.InputBox107.Name = "InputBox107"
        Me.InputBox107.Size = New System.Drawing.Size(423, 21)
        Me.InputBox107.TabIndex = 2
        '
        'InputBox108
        '
        Me.InputBox108.BackColor = System.Drawing.Color.Transparent
        Me.InputBox108.Location = New System.Drawing.Point(8, 100)
        Me.InputBox108.Name = "InputBox108"
        Me.InputBox108.Size = New System.Drawing.Size(423, 21)
        Me.InputBox108.TabIndex = 3
        '
        'InputBox109
        '
        Me.InputBox109.BackColor = System.Drawing.Color.Transparent
        Me.InputBox109.Location = New System.Drawing.Point(8, 127)
        Me.InputBox109.Name = "InputBox109"
        Me.InputBox109.Size = New System.Drawing.Size(423, 21)
        Me.InputBox109.TabIndex = 4
        '
        'InputBox110
        '
        Me.InputBox110.BackColor = System.Drawing.Color.Transparent
        Me.InputBox110.Location = New System.Drawing.Point(8, 154)
        Me.InputBox110.Name = "InputBox110"
        Me.InputBox110.Size = New System.Drawing.Size(423, 21)
        Me.InputBox110.TabIndex = 5
        '
        'InputBox111
        '
        Me.InputBox111.BackColor = System.Drawing.Color.Transparent
        Me.InputBox111.Location = New System.Drawing.Point(8, 181)
        Me.InputBox111.Name = "InputBox111"
        Me.InputBox111.Size = New System.Drawing.Size(423, 21)
        Me.InputBox111.TabIndex = 6
        '
        'PictureBox101
        '
        Me.PictureBox101.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox101.Name = "PictureBox101"
        Me.PictureBox101.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox101.TabStop = False
        Me.PictureBox101.Visible = True
        '
        'PictureBox102
        '
        Me.PictureBox102.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox102.Name = "PictureBox102"
        Me.PictureBox102.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox102.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox102.TabStop = False
        Me.PictureBox102.Visible = False
        '
        'PictureBox103
        '
        Me.PictureBox103.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox103.Name = "PictureBox103"
        Me.PictureBox103.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox103.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox103.TabStop = False
        Me.PictureBox103.Visible = False
        '
        'PictureBox104
        '
        Me.PictureBox104.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox104.Name = "PictureBox104"
        Me.PictureBox104.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox104.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox104.TabStop = False
        Me.PictureBox104.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.Panel202)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(682, 438)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Můstkový"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel202
        '
        Me.Panel202.Controls.Add(Me.GroupBox201)
        Me.Panel202.Controls.Add(Me.GroupBox202)
        Me.Panel202.Controls.Add(Me.GroupBox203)
        Me.Panel202.Controls.Add(Me.PictureBox201)
        Me.Panel202.Controls.Add(Me.PictureBox202)
        Me.Panel202.Controls.Add(Me.PictureBox203)
        Me.Panel202.Controls.Add(Me.PictureBox204)
        Me.Panel202.Location = New System.Drawing.Point(0, 0)
        Me.Panel202.Name = "Panel202"
        Me.Panel202.Size = New System.Drawing.Size(620, 690)
        Me.Panel202.TabIndex = 0
        '
        'GroupBox201
        '
        Me.GroupBox201.Controls.Add(Me.RadioButton201)
        Me.GroupBox201.Controls.Add(Me.RadioButton202)
        Me.GroupBox201.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox201.Name = "GroupBox201"
        Me.GroupBox201.Size = New System.Drawing.Size(600, 70)
        Me.GroupBox201.TabIndex = 0
        Me.GroupBox201.TabStop = False
        '
        'RadioButton201
        '
        Me.RadioButton201.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton201.Name = "RadioButton201"
        Me.RadioButton201.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton201.TabIndex = 0
        '
        'RadioButton202
        '
        Me.RadioButton202.Location = New System.Drawing.Point(24, 43)
        Me.RadioButton202.Name = "RadioButton202"
        Me.RadioButton202.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton202.TabIndex = 1
        '
        'GroupBox202
        '
        Me.GroupBox202.Controls.Add(Me.InputBox201)
        Me.GroupBox202.Controls.Add(Me.InputBox202)
        Me.GroupBox202.Controls.Add(Me.InputBox203)
        Me.GroupBox202.Controls.Add(Me.InputBox204)
        Me.GroupBox202.Controls.Add(Me.CheckBox201)
        Me.GroupBox202.Controls.Add(Me.CheckBox202)
        Me.GroupBox202.Location = New System.Drawing.Point(6, 82)
        Me.GroupBox202.Name = "GroupBox202"
        Me.GroupBox202.Size = New System.Drawing.Size(600, 176)
        Me.GroupBox202.TabIndex = 1
        Me.GroupBox202.TabStop = False
        '
        'InputBox201
        '
        Me.InputBox201.BackColor = System.Drawing.Color.Transparent
        Me.InputBox201.Location = New System.Drawing.Point(8, 19)
        Me.InputBox201.Name = "InputBox201"
        Me.InputBox201.Size = New System.Drawing.Size(423, 21)
        Me.InputBox201.TabIndex = 0
        '
        'InputBox202
        '
        Me.InputBox202.BackColor = System.Drawing.Color.Transparent
        Me.InputBox202.Location = New System.Drawing.Point(8, 46)
        Me.InputBox202.Name = "InputBox202"
        Me.InputBox202.Size = New System.Drawing.Size(423, 21)
        Me.InputBox202.TabIndex = 1
        '
        'InputBox203
        '
        Me.InputBox203.BackColor = System.Drawing.Color.Transparent
        Me.InputBox203.Location = New System.Drawing.Point(8, 73)
        Me.InputBox203.Name = "InputBox203"
        Me.InputBox203.Size = New System.Drawing.Size(423, 21)
        Me.InputBox203.TabIndex = 2
        '
        'InputBox204
        '
        Me.InputBox204.BackColor = System.Drawing.Color.Transparent
        Me.InputBox204.Location = New System.Drawing.Point(8, 100)
        Me.InputBox204.Name = "InputBox204"
        Me.InputBox204.Size = New System.Drawing.Size(423, 21)
        Me.InputBox204.TabIndex = 3
        '
        'CheckBox201
        '
        Me.CheckBox201.AutoSize = True
        Me.CheckBox201.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox201.Name = "CheckBox201"
        Me.CheckBox201.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox201.TabIndex = 4
        '
        'CheckBox202
        '
        Me.CheckBox202.AutoSize = True
        Me.CheckBox202.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox202.Name = "CheckBox202"
        Me.CheckBox202.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox202.TabIndex = 5
        '
        'GroupBox203
        '
        Me.GroupBox203.Controls.Add(Me.InputBox205)
        Me.GroupBox203.Controls.Add(Me.InputBox206)
        Me.GroupBox203.Controls.Add(Me.InputBox207)
        Me.GroupBox203.Controls.Add(Me.InputBox208)
        Me.GroupBox203.Controls.Add(Me.InputBox209)
        Me.GroupBox203.Controls.Add(Me.InputBox210)
        Me.GroupBox203.Controls.Add(Me.InputBox211)
        Me.GroupBox203.Location = New System.Drawing.Point(6, 264)
        Me.GroupBox203.Name = "GroupBox203"
        Me.GroupBox203.Size = New System.Drawing.Size(600, 208)
        Me.GroupBox203.TabIndex = 2
        Me.GroupBox203.TabStop = False
        '
        'InputBox205
        '
        Me.InputBox205.BackColor = System.Drawing.Color.Transparent
        Me.InputBox205.Location = New System.Drawing.Point(8, 19)
        Me.InputBox205.Name = "InputBox205"
        Me.InputBox205.Size = New System.Drawing.Size(423, 21)
        Me.InputBox205.TabIndex = 0
        '
        'InputBox206
        '
        Me.InputBox206.BackColor = System.Drawing.Color.Transparent
        Me.InputBox206.Location = New System.Drawing.Point(8, 46)
        Me.InputBox206.Name = "InputBox206"
        Me.InputBox206.Size = New System.Drawing.Size(423, 21)
        Me.InputBox206.TabIndex = 1
        '
        'InputBox207
        '
        Me.InputBox207.BackColor = System.Drawing.Color.Transparent
        Me.InputBox207.Location = New System.Drawing.Point(8, 73)
        Me.InputBox207.Name = "InputBox207"
        Me.InputBox207.Size = New System.Drawing.Size(423, 21)
        Me.InputBox207.TabIndex = 2
        '
        'InputBox208
        '
        Me.InputBox208.BackColor = System.Drawing.Color.Transparent
        Me.InputBox208.Location = New System.Drawing.Point(8, 100)
        Me.InputBox208.Name = "InputBox208"
        Me.InputBox208.Size = New System.Drawing.Size(423, 21)
        Me.InputBox208.TabIndex = 3
        '
        'InputBox209
        '
        Me.InputBox209.BackColor = System.Drawing.Color.Transparent
        Me.InputBox209.Location = New System.Drawing.Point(8, 127)
        Me.InputBox209.Name = "InputBox209"
        Me.InputBox209.Size = New System.Drawing.Size(423, 21)
        Me.InputBox209.TabIndex = 4
        '
        'InputBox210
        '
        Me.InputBox210.BackColor = System.Drawing.Color.Transparent
        Me.InputBox210.Location = New System.Drawing.Point(8, 154)
        Me.InputBox210.Name = "InputBox210"
        Me.InputBox210.Size = New System.Drawing.Size(423, 21)
        Me.InputBox210.TabIndex = 5
        '
        'InputBox211
        '
        Me.InputBox211.BackColor = System.Drawing.Color.Transparent
        Me.InputBox211.Location = New System.Drawing.Point(8, 181)
        Me.InputBox211.Name = "InputBox211"
        Me.InputBox211.Size = New System.Drawing.Size(423, 21)
        Me.InputBox211.TabIndex = 6
        '
        'PictureBox201
        '
        Me.PictureBox201.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox201.Name = "PictureBox201"
        Me.PictureBox201.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox201.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox201.TabStop = False
        Me.PictureBox201.Visible = True
        '
        'PictureBox202
        '
        Me.PictureBox202.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox202.Name = "PictureBox202"
        Me.PictureBox202.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox202.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox202.TabStop = False
        Me.PictureBox202.Visible = False
        '
        'PictureBox203
        '
        Me.PictureBox203.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox203.Name = "PictureBox203"
        Me.PictureBox203.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox203.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox203.TabStop = False
        Me.PictureBox203.Visible = False
        '
        'PictureBox204
        '
        Me.PictureBox204.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox204.Name = "PictureBox204"
        Me.PictureBox204.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox204.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox204.TabStop = False
        Me.PictureBox204.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.Panel302)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(682, 438)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Symetrický"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel302
        '
        Me.Panel302.Controls.Add(Me.GroupBox301)
        Me.Panel302.Controls.Add(Me.GroupBox302)
        Me.Panel302.Controls.Add(Me.GroupBox303)
        Me.Panel302.Controls.Add(Me.PictureBox301)
        Me.Panel302.Controls.Add(Me.PictureBox302)
        Me.Panel302.Controls.Add(Me.PictureBox303)
        Me.Panel302.Controls.Add(Me.PictureBox304)
        Me.Panel302.Location = New System.Drawing.Point(0, 0)
        Me.Panel302.Name = "Panel302"
        Me.Panel302.Size = New System.Drawing.Size(620, 690)
        Me.Panel302.TabIndex = 0
        '
        'GroupBox301
        '
        Me.GroupBox301.Controls.Add(Me.RadioButton301)
        Me.GroupBox301.Controls.Add(Me.RadioButton302)
        Me.GroupBox301.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox301.Name = "GroupBox301"
        Me.GroupBox301.Size = New System.Drawing.Size(600, 70)
        Me.GroupBox301.TabIndex = 0
        Me.GroupBox301.TabStop = False
        '
        'RadioButton301
        '
        Me.RadioButton301.Location = New System.Drawing.Point(24, 20)
        Me.RadioButton301.Name = "RadioButton301"
        Me.RadioButton301.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton301.TabIndex = 0
        '
        'RadioButton302
        '
        Me.RadioButton302.Location = New System.Drawing.Point(24, 43)
        Me.RadioButton302.Name = "RadioButton302"
        Me.RadioButton302.Size = New System.Drawing.Size(400, 20)
        Me.RadioButton302.TabIndex = 1
        '
        'GroupBox302
        '
        Me.GroupBox302.Controls.Add(Me.InputBox301)
        Me.GroupBox302.Controls.Add(Me.InputBox302)
        Me.GroupBox302.Controls.Add(Me.InputBox303)
        Me.GroupBox302.Controls.Add(Me.InputBox304)
        Me.GroupBox302.Controls.Add(Me.CheckBox301)
        Me.GroupBox302.Controls.Add(Me.CheckBox302)
        Me.GroupBox302.Location = New System.Drawing.Point(6, 82)
        Me.GroupBox302.Name = "GroupBox302"
        Me.GroupBox302.Size = New System.Drawing.Size(600, 176)
        Me.GroupBox302.TabIndex = 1
        Me.GroupBox302.TabStop = False
        '
        'InputBox301
        '
        Me.InputBox301.BackColor = System.Drawing.Color.Transparent
        Me.InputBox301.Location = New System.Drawing.Point(8, 19)
        Me.InputBox301.Name = "InputBox301"
        Me.InputBox301.Size = New System.Drawing.Size(423, 21)
        Me.InputBox301.TabIndex = 0
        '
        'InputBox302
        '
        Me.InputBox302.BackColor = System.Drawing.Color.Transparent
        Me.InputBox302.Location = New System.Drawing.Point(8, 46)
        Me.InputBox302.Name = "InputBox302"
        Me.InputBox302.Size = New System.Drawing.Size(423, 21)
        Me.InputBox302.TabIndex = 1
        '
        'InputBox303
        '
        Me.InputBox303.BackColor = System.Drawing.Color.Transparent
        Me.InputBox303.Location = New System.Drawing.Point(8, 73)
        Me.InputBox303.Name = "InputBox303"
        Me.InputBox303.Size = New System.Drawing.Size(423, 21)
        Me.InputBox303.TabIndex = 2
        '
        'InputBox304
        '
        Me.InputBox304.BackColor = System.Drawing.Color.Transparent
        Me.InputBox304.Location = New System.Drawing.Point(8, 100)
        Me.InputBox304.Name = "InputBox304"
        Me.InputBox304.Size = New System.Drawing.Size(423, 21)
        Me.InputBox304.TabIndex = 3
        '
        'CheckBox301
        '
        Me.CheckBox301.AutoSize = True
        Me.CheckBox301.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox301.Name = "CheckBox301"
        Me.CheckBox301.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox301.TabIndex = 4
        '
        'CheckBox302
        '
        Me.CheckBox302.AutoSize = True
        Me.CheckBox302.Location = New System.Drawing.Point(24, 127)
        Me.CheckBox302.Name = "CheckBox302"
        Me.CheckBox302.Size = New System.Drawing.Size(400, 20)
        Me.CheckBox302.TabIndex = 5
        '
        'GroupBox303
        '
        Me.GroupBox303.Controls.Add(Me.InputBox305)
        Me.GroupBox303.Controls.Add(Me.InputBox306)
        Me.GroupBox303.Controls.Add(Me.InputBox307)
        Me.GroupBox303.Controls.Add(Me.InputBox308)
        Me.GroupBox303.Controls.Add(Me.InputBox309)
        Me.GroupBox303.Controls.Add(Me.InputBox310)
        Me.GroupBox303.Controls.Add(Me.InputBox311)
        Me.GroupBox303.Location = New System.Drawing.Point(6, 264)
        Me.GroupBox303.Name = "GroupBox303"
        Me.GroupBox303.Size = New System.Drawing.Size(600, 208)
        Me.GroupBox303.TabIndex = 2
        Me.GroupBox303.TabStop = False
        '
        'InputBox305
        '
        Me.InputBox305.BackColor = System.Drawing.Color.Transparent
        Me.InputBox305.Location = New System.Drawing.Point(8, 19)
        Me.InputBox305.Name = "InputBox305"
        Me.InputBox305.Size = New System.Drawing.Size(423, 21)
        Me.InputBox305.TabIndex = 0
        '
        'InputBox306
        '
        Me.InputBox306.BackColor = System.Drawing.Color.Transparent
        Me.InputBox306.Location = New System.Drawing.Point(8, 46)
        Me.InputBox306.Name = "InputBox306"
        Me.InputBox306.Size = New System.Drawing.Size(423, 21)
        Me.InputBox306.TabIndex = 1
        '
        'InputBox307
        '
        Me.InputBox307.BackColor = System.Drawing.Color.Transparent
        Me.InputBox307.Location = New System.Drawing.Point(8, 73)
        Me.InputBox307.Name = "InputBox307"
        Me.InputBox307.Size = New System.Drawing.Size(423, 21)
        Me.InputBox307.TabIndex = 2
        '
        'InputBox308
        '
        Me.InputBox308.BackColor = System.Drawing.Color.Transparent
        Me.InputBox308.Location = New System.Drawing.Point(8, 100)
        Me.InputBox308.Name = "InputBox308"
        Me.InputBox308.Size = New System.Drawing.Size(423, 21)
        Me.InputBox308.TabIndex = 3
        '
        'InputBox309
        '
        Me.InputBox309.BackColor = System.Drawing.Color.Transparent
        Me.InputBox309.Location = New System.Drawing.Point(8, 127)
        Me.InputBox309.Name = "InputBox309"
        Me.InputBox309.Size = New System.Drawing.Size(423, 21)
        Me.InputBox309.TabIndex = 4
        '
        'InputBox310
        '
        Me.InputBox310.BackColor = System.Drawing.Color.Transparent
        Me.InputBox310.Location = New System.Drawing.Point(8, 154)
        Me.InputBox310.Name = "InputBox310"
        Me.InputBox310.Size = New System.Drawing.Size(423, 21)
        Me.InputBox310.TabIndex = 5
        '
        'InputBox311
        '
        Me.InputBox311.BackColor = System.Drawing.Color.Transparent
        Me.InputBox311.Location = New System.Drawing.Point(8, 181)
        Me.InputBox311.Name = "InputBox311"
        Me.InputBox311.Size = New System.Drawing.Size(423, 21)
        Me.InputBox311.TabIndex = 6
        '
        'PictureBox301
        '
        Me.PictureBox301.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox301.Name = "PictureBox301"
        Me.PictureBox301.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox301.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox301.TabStop = False
        Me.PictureBox301.Visible = True
        '
        'PictureBox302
        '
        Me.PictureBox302.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox302.Name = "PictureBox302"
        Me.PictureBox302.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox302.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox302.TabStop = False
        Me.PictureBox302.Visible = False
        '
        'PictureBox303
        '
        Me.PictureBox303.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox303.Name = "PictureBox303"
        Me.PictureBox303.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox303.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox303.TabStop = False
        Me.PictureBox303.Visible = False
        '
        'PictureBox304
        '
        Me.PictureBox304.Location = New System.Drawing.Point(6, 478)
        Me.PictureBox304.Name = "PictureBox304"
        Me.PictureBox304.Size = New System.Drawing.Size(440, 200)
        Me.PictureBox304.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox304.TabStop = False
        Me.PictureBox304.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Zapojeni_Usmernovace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 532)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Zapojeni_Usmernovace"
        Me.Text = "Zapojeni_Usmernovace"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents ModulIcon As System.Windows.Forms.PictureBox
    Friend WithEvents GeneralIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox5 As EasyElectro.InputBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox2 As EasyElectro.InputBox
    Friend WithEvents InputBox1 As EasyElectro.InputBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents InputBox4 As EasyElectro.InputBox
    Friend WithEvents InputBox3 As EasyElectro.InputBox
    Friend WithEvents InputBox11 As EasyElectro.InputBox
    Friend WithEvents InputBox9 As EasyElectro.InputBox
    Friend WithEvents InputBox8 As EasyElectro.InputBox
    Friend WithEvents InputBox7 As EasyElectro.InputBox
    Friend WithEvents InputBox6 As EasyElectro.InputBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel202 As System.Windows.Forms.Panel
    Friend WithEvents Panel302 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox102 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox102 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox101 As System.Windows.Forms.CheckBox
    Friend WithEvents InputBox104 As EasyElectro.InputBox
    Friend WithEvents InputBox103 As EasyElectro.InputBox
    Friend WithEvents InputBox102 As EasyElectro.InputBox
    Friend WithEvents InputBox101 As EasyElectro.InputBox
    Friend WithEvents GroupBox101 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton102 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton101 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox104 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox103 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox102 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox101 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox202 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox202 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox201 As System.Windows.Forms.CheckBox
    Friend WithEvents InputBox204 As EasyElectro.InputBox
    Friend WithEvents InputBox203 As EasyElectro.InputBox
    Friend WithEvents InputBox202 As EasyElectro.InputBox
    Friend WithEvents InputBox201 As EasyElectro.InputBox
    Friend WithEvents GroupBox201 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton202 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton201 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox204 As System.Windows.Forms.PictureBox
End Class
