<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ostatni_Trafo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ostatni_Trafo))
        Me.PictureBox101 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.InputBox15 = New EasyElectro.InputBox
        Me.InputBox14 = New EasyElectro.InputBox
        Me.InputBox13 = New EasyElectro.InputBox
        Me.InputBox12 = New EasyElectro.InputBox
        Me.InputBox10 = New EasyElectro.InputBox
        Me.InputBox11 = New EasyElectro.InputBox
        Me.InputBox9 = New EasyElectro.InputBox
        Me.InputBox8 = New EasyElectro.InputBox
        Me.InputBox7 = New EasyElectro.InputBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.InputBox4 = New EasyElectro.InputBox
        Me.InputBox3 = New EasyElectro.InputBox
        Me.InputBox2 = New EasyElectro.InputBox
        Me.InputBox1 = New EasyElectro.InputBox
        Me.InputBox5 = New EasyElectro.InputBox
        Me.InputBox6 = New EasyElectro.InputBox
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel102 = New System.Windows.Forms.Panel
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.GroupBox102 = New System.Windows.Forms.GroupBox
        Me.InputBox104 = New EasyElectro.InputBox
        Me.InputBox103 = New EasyElectro.InputBox
        Me.InputBox102 = New EasyElectro.InputBox
        Me.InputBox101 = New EasyElectro.InputBox
        Me.GroupBox103 = New System.Windows.Forms.GroupBox
        Me.InputBox110 = New EasyElectro.InputBox
        Me.InputBox109 = New EasyElectro.InputBox
        Me.InputBox108 = New EasyElectro.InputBox
        Me.InputBox107 = New EasyElectro.InputBox
        Me.InputBox106 = New EasyElectro.InputBox
        Me.InputBox105 = New EasyElectro.InputBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        Me.GroupBox103.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox101
        '
        Me.PictureBox101.Image = CType(resources.GetObject("PictureBox101.Image"), System.Drawing.Image)
        Me.PictureBox101.Location = New System.Drawing.Point(23, 472)
        Me.PictureBox101.Name = "PictureBox101"
        Me.PictureBox101.Size = New System.Drawing.Size(100, 155)
        Me.PictureBox101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101.TabIndex = 9
        Me.PictureBox101.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 490)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(149, 151)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.InputBox15)
        Me.GroupBox3.Controls.Add(Me.InputBox14)
        Me.GroupBox3.Controls.Add(Me.InputBox13)
        Me.GroupBox3.Controls.Add(Me.InputBox12)
        Me.GroupBox3.Controls.Add(Me.InputBox10)
        Me.GroupBox3.Controls.Add(Me.InputBox11)
        Me.GroupBox3.Controls.Add(Me.InputBox9)
        Me.GroupBox3.Controls.Add(Me.InputBox8)
        Me.GroupBox3.Controls.Add(Me.InputBox7)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 300)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 300)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'InputBox15
        '
        Me.InputBox15.BackColor = System.Drawing.Color.Transparent
        Me.InputBox15.Location = New System.Drawing.Point(24, 237)
        Me.InputBox15.Name = "InputBox15"
        Me.InputBox15.Size = New System.Drawing.Size(423, 21)
        Me.InputBox15.TabIndex = 10
        Me.InputBox15.TabStop = False
        Me.InputBox15.Visible_Jednotka = False
        Me.InputBox15.Visible_Popis = False
        Me.InputBox15.Visible_TextBox = False
        '
        'InputBox14
        '
        Me.InputBox14.BackColor = System.Drawing.Color.Transparent
        Me.InputBox14.Location = New System.Drawing.Point(24, 210)
        Me.InputBox14.Name = "InputBox14"
        Me.InputBox14.Size = New System.Drawing.Size(423, 21)
        Me.InputBox14.TabIndex = 9
        Me.InputBox14.TabStop = False
        Me.InputBox14.Visible_Jednotka = False
        Me.InputBox14.Visible_Popis = False
        Me.InputBox14.Visible_TextBox = False
        '
        'InputBox13
        '
        Me.InputBox13.BackColor = System.Drawing.Color.Transparent
        Me.InputBox13.Location = New System.Drawing.Point(24, 183)
        Me.InputBox13.Name = "InputBox13"
        Me.InputBox13.Size = New System.Drawing.Size(423, 21)
        Me.InputBox13.TabIndex = 8
        Me.InputBox13.TabStop = False
        Me.InputBox13.Visible_Jednotka = False
        Me.InputBox13.Visible_Popis = False
        Me.InputBox13.Visible_TextBox = False
        '
        'InputBox12
        '
        Me.InputBox12.BackColor = System.Drawing.Color.Transparent
        Me.InputBox12.Location = New System.Drawing.Point(24, 156)
        Me.InputBox12.Name = "InputBox12"
        Me.InputBox12.Size = New System.Drawing.Size(423, 21)
        Me.InputBox12.TabIndex = 7
        Me.InputBox12.TabStop = False
        Me.InputBox12.Visible_Jednotka = False
        Me.InputBox12.Visible_Popis = False
        Me.InputBox12.Visible_TextBox = False
        '
        'InputBox10
        '
        Me.InputBox10.BackColor = System.Drawing.Color.Transparent
        Me.InputBox10.Location = New System.Drawing.Point(24, 102)
        Me.InputBox10.Name = "InputBox10"
        Me.InputBox10.Size = New System.Drawing.Size(423, 21)
        Me.InputBox10.TabIndex = 6
        Me.InputBox10.TabStop = False
        Me.InputBox10.Visible_Jednotka = False
        Me.InputBox10.Visible_Popis = False
        Me.InputBox10.Visible_TextBox = False
        '
        'InputBox11
        '
        Me.InputBox11.BackColor = System.Drawing.Color.Transparent
        Me.InputBox11.Location = New System.Drawing.Point(24, 129)
        Me.InputBox11.Name = "InputBox11"
        Me.InputBox11.Size = New System.Drawing.Size(423, 21)
        Me.InputBox11.TabIndex = 5
        Me.InputBox11.TabStop = False
        Me.InputBox11.Visible_Jednotka = False
        Me.InputBox11.Visible_Popis = False
        Me.InputBox11.Visible_TextBox = False
        '
        'InputBox9
        '
        Me.InputBox9.BackColor = System.Drawing.Color.Transparent
        Me.InputBox9.Location = New System.Drawing.Point(24, 75)
        Me.InputBox9.Name = "InputBox9"
        Me.InputBox9.Size = New System.Drawing.Size(423, 21)
        Me.InputBox9.TabIndex = 4
        Me.InputBox9.TabStop = False
        Me.InputBox9.Visible_Jednotka = False
        Me.InputBox9.Visible_Popis = False
        Me.InputBox9.Visible_TextBox = False
        '
        'InputBox8
        '
        Me.InputBox8.BackColor = System.Drawing.Color.Transparent
        Me.InputBox8.Location = New System.Drawing.Point(24, 47)
        Me.InputBox8.Name = "InputBox8"
        Me.InputBox8.Size = New System.Drawing.Size(423, 21)
        Me.InputBox8.TabIndex = 3
        Me.InputBox8.TabStop = False
        Me.InputBox8.Visible_Jednotka = False
        Me.InputBox8.Visible_Popis = False
        Me.InputBox8.Visible_TextBox = False
        '
        'InputBox7
        '
        Me.InputBox7.BackColor = System.Drawing.Color.Transparent
        Me.InputBox7.Location = New System.Drawing.Point(24, 19)
        Me.InputBox7.Name = "InputBox7"
        Me.InputBox7.Size = New System.Drawing.Size(423, 21)
        Me.InputBox7.TabIndex = 2
        Me.InputBox7.TabStop = False
        Me.InputBox7.Visible_Jednotka = False
        Me.InputBox7.Visible_Popis = False
        Me.InputBox7.Visible_TextBox = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.InputBox4)
        Me.GroupBox2.Controls.Add(Me.InputBox3)
        Me.GroupBox2.Controls.Add(Me.InputBox2)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Controls.Add(Me.InputBox5)
        Me.GroupBox2.Controls.Add(Me.InputBox6)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 105)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 190)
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
        'InputBox5
        '
        Me.InputBox5.BackColor = System.Drawing.Color.Transparent
        Me.InputBox5.Location = New System.Drawing.Point(24, 129)
        Me.InputBox5.Name = "InputBox5"
        Me.InputBox5.Size = New System.Drawing.Size(423, 21)
        Me.InputBox5.TabIndex = 4
        Me.InputBox5.Visible_Jednotka = False
        Me.InputBox5.Visible_Popis = False
        Me.InputBox5.Visible_TextBox = False
        '
        'InputBox6
        '
        Me.InputBox6.BackColor = System.Drawing.Color.Transparent
        Me.InputBox6.Location = New System.Drawing.Point(24, 156)
        Me.InputBox6.Name = "InputBox6"
        Me.InputBox6.Size = New System.Drawing.Size(423, 21)
        Me.InputBox6.TabIndex = 5
        Me.InputBox6.Visible_Jednotka = False
        Me.InputBox6.Visible_Popis = False
        Me.InputBox6.Visible_TextBox = False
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
        'GeneralIcon
        '
        Me.GeneralIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GeneralIcon.Location = New System.Drawing.Point(614, 1)
        Me.GeneralIcon.Name = "GeneralIcon"
        Me.GeneralIcon.Size = New System.Drawing.Size(48, 48)
        Me.GeneralIcon.TabIndex = 1
        Me.GeneralIcon.TabStop = False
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
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(633, 650)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Plechy M"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(297, 481)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(110, 155)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 7
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(126, 481)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 155)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Neznámá hodnota"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(130, 44)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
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
        'Panel102
        '
        Me.Panel102.Location = New System.Drawing.Point(6, 6)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(467, 262)
        Me.Panel102.TabIndex = 7
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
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
        Me.GroupBox102.Size = New System.Drawing.Size(621, 190)
        Me.GroupBox102.TabIndex = 14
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
        'GroupBox103
        '
        Me.GroupBox103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox103.Controls.Add(Me.InputBox110)
        Me.GroupBox103.Controls.Add(Me.InputBox109)
        Me.GroupBox103.Controls.Add(Me.InputBox108)
        Me.GroupBox103.Controls.Add(Me.InputBox107)
        Me.GroupBox103.Controls.Add(Me.InputBox106)
        Me.GroupBox103.Controls.Add(Me.InputBox105)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 300)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(621, 273)
        Me.GroupBox103.TabIndex = 15
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Výsledek"
        '
        'InputBox110
        '
        Me.InputBox110.BackColor = System.Drawing.Color.Transparent
        Me.InputBox110.Location = New System.Drawing.Point(24, 157)
        Me.InputBox110.Name = "InputBox110"
        Me.InputBox110.Size = New System.Drawing.Size(423, 21)
        Me.InputBox110.TabIndex = 5
        Me.InputBox110.TabStop = False
        Me.InputBox110.Visible_Jednotka = False
        Me.InputBox110.Visible_Popis = False
        Me.InputBox110.Visible_TextBox = False
        '
        'InputBox109
        '
        Me.InputBox109.BackColor = System.Drawing.Color.Transparent
        Me.InputBox109.Location = New System.Drawing.Point(24, 130)
        Me.InputBox109.Name = "InputBox109"
        Me.InputBox109.Size = New System.Drawing.Size(423, 21)
        Me.InputBox109.TabIndex = 4
        Me.InputBox109.TabStop = False
        Me.InputBox109.Visible_Jednotka = False
        Me.InputBox109.Visible_Popis = False
        Me.InputBox109.Visible_TextBox = False
        '
        'InputBox108
        '
        Me.InputBox108.BackColor = System.Drawing.Color.Transparent
        Me.InputBox108.Location = New System.Drawing.Point(24, 102)
        Me.InputBox108.Name = "InputBox108"
        Me.InputBox108.Size = New System.Drawing.Size(423, 21)
        Me.InputBox108.TabIndex = 3
        Me.InputBox108.TabStop = False
        Me.InputBox108.Visible_Jednotka = False
        Me.InputBox108.Visible_Popis = False
        Me.InputBox108.Visible_TextBox = False
        '
        'InputBox107
        '
        Me.InputBox107.BackColor = System.Drawing.Color.Transparent
        Me.InputBox107.Location = New System.Drawing.Point(24, 74)
        Me.InputBox107.Name = "InputBox107"
        Me.InputBox107.Size = New System.Drawing.Size(423, 21)
        Me.InputBox107.TabIndex = 2
        Me.InputBox107.TabStop = False
        Me.InputBox107.Visible_Jednotka = False
        Me.InputBox107.Visible_Popis = False
        Me.InputBox107.Visible_TextBox = False
        '
        'InputBox106
        '
        Me.InputBox106.BackColor = System.Drawing.Color.Transparent
        Me.InputBox106.Location = New System.Drawing.Point(24, 46)
        Me.InputBox106.Name = "InputBox106"
        Me.InputBox106.Size = New System.Drawing.Size(423, 21)
        Me.InputBox106.TabIndex = 1
        Me.InputBox106.TabStop = False
        Me.InputBox106.Visible_Jednotka = False
        Me.InputBox106.Visible_Popis = False
        Me.InputBox106.Visible_TextBox = False
        '
        'InputBox105
        '
        Me.InputBox105.BackColor = System.Drawing.Color.Transparent
        Me.InputBox105.Location = New System.Drawing.Point(24, 19)
        Me.InputBox105.Name = "InputBox105"
        Me.InputBox105.Size = New System.Drawing.Size(423, 21)
        Me.InputBox105.TabIndex = 0
        Me.InputBox105.TabStop = False
        Me.InputBox105.Visible_Jednotka = False
        Me.InputBox105.Visible_Popis = False
        Me.InputBox105.Visible_TextBox = False
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.GroupBox103)
        Me.TabPage2.Controls.Add(Me.GroupBox102)
        Me.TabPage2.Controls.Add(Me.PictureBox101)
        Me.TabPage2.Controls.Add(Me.Panel102)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(633, 650)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "TabPage2"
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
        Me.TabControl1.Size = New System.Drawing.Size(641, 676)
        Me.TabControl1.TabIndex = 19
        '
        'Ostatni_Trafo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 746)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Ostatni_Trafo"
        Me.Text = "Ostatni_Trafo"
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox102.ResumeLayout(False)
        Me.GroupBox103.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox101 As System.Windows.Forms.PictureBox
    Friend WithEvents InputBox10 As EasyElectro.InputBox
    Friend WithEvents InputBox11 As EasyElectro.InputBox
    Friend WithEvents InputBox9 As EasyElectro.InputBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox8 As EasyElectro.InputBox
    Friend WithEvents InputBox7 As EasyElectro.InputBox
    Friend WithEvents InputBox6 As EasyElectro.InputBox
    Friend WithEvents InputBox5 As EasyElectro.InputBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox4 As EasyElectro.InputBox
    Friend WithEvents InputBox3 As EasyElectro.InputBox
    Friend WithEvents InputBox2 As EasyElectro.InputBox
    Friend WithEvents InputBox1 As EasyElectro.InputBox
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents ModulIcon As System.Windows.Forms.PictureBox
    Friend WithEvents GeneralIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox102 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox103 As EasyElectro.InputBox
    Friend WithEvents InputBox102 As EasyElectro.InputBox
    Friend WithEvents InputBox101 As EasyElectro.InputBox
    Friend WithEvents InputBox107 As EasyElectro.InputBox
    Friend WithEvents InputBox106 As EasyElectro.InputBox
    Friend WithEvents InputBox105 As EasyElectro.InputBox
    Friend WithEvents InputBox108 As EasyElectro.InputBox
    Friend WithEvents GroupBox103 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox109 As EasyElectro.InputBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents InputBox14 As EasyElectro.InputBox
    Friend WithEvents InputBox13 As EasyElectro.InputBox
    Friend WithEvents InputBox12 As EasyElectro.InputBox
    Friend WithEvents InputBox110 As EasyElectro.InputBox
    Friend WithEvents InputBox104 As EasyElectro.InputBox
    Friend WithEvents InputBox15 As EasyElectro.InputBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
