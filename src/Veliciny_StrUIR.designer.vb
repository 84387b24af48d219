<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Veliciny_StrUIR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Veliciny_StrUIR))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox203 = New System.Windows.Forms.GroupBox
        Me.GroupBox202 = New System.Windows.Forms.GroupBox
        Me.Panel202 = New System.Windows.Forms.Panel
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PictureBox101 = New System.Windows.Forms.PictureBox
        Me.GroupBox103 = New System.Windows.Forms.GroupBox
        Me.GroupBox102 = New System.Windows.Forms.GroupBox
        Me.GroupBox101 = New System.Windows.Forms.GroupBox
        Me.CheckBox103 = New System.Windows.Forms.CheckBox
        Me.CheckBox102 = New System.Windows.Forms.CheckBox
        Me.CheckBox101 = New System.Windows.Forms.CheckBox
        Me.Panel102 = New System.Windows.Forms.Panel
        Me.InputBox3 = New EasyElectro.InputBox
        Me.InputBox2 = New EasyElectro.InputBox
        Me.InputBox1 = New EasyElectro.InputBox
        Me.InputBox103 = New EasyElectro.InputBox
        Me.InputBox102 = New EasyElectro.InputBox
        Me.InputBox101 = New EasyElectro.InputBox
        Me.InputBox205 = New EasyElectro.InputBox
        Me.InputBox204 = New EasyElectro.InputBox
        Me.InputBox203 = New EasyElectro.InputBox
        Me.InputBox202 = New EasyElectro.InputBox
        Me.InputBox201 = New EasyElectro.InputBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox203.SuspendLayout()
        Me.GroupBox202.SuspendLayout()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox103.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        Me.GroupBox101.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 105)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 150)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Neznámá hodnota"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(24, 68)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(24, 44)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(24, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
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
        Me.PictureBox1.Location = New System.Drawing.Point(199, 122)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(230, 130)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.InputBox3)
        Me.GroupBox3.Controls.Add(Me.InputBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 270)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(621, 75)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výsledek"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(467, 241)
        Me.Panel2.TabIndex = 3
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.GroupBox203)
        Me.TabPage3.Controls.Add(Me.GroupBox202)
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
        Me.GroupBox203.Controls.Add(Me.InputBox205)
        Me.GroupBox203.Location = New System.Drawing.Point(6, 282)
        Me.GroupBox203.Name = "GroupBox203"
        Me.GroupBox203.Size = New System.Drawing.Size(621, 75)
        Me.GroupBox203.TabIndex = 5
        Me.GroupBox203.TabStop = False
        Me.GroupBox203.Text = "Výsledek"
        '
        'GroupBox202
        '
        Me.GroupBox202.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox202.Controls.Add(Me.InputBox204)
        Me.GroupBox202.Controls.Add(Me.InputBox203)
        Me.GroupBox202.Controls.Add(Me.InputBox202)
        Me.GroupBox202.Controls.Add(Me.InputBox201)
        Me.GroupBox202.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox202.Name = "GroupBox202"
        Me.GroupBox202.Size = New System.Drawing.Size(621, 150)
        Me.GroupBox202.TabIndex = 4
        Me.GroupBox202.TabStop = False
        Me.GroupBox202.Text = "Zadání"
        '
        'Panel202
        '
        Me.Panel202.Location = New System.Drawing.Point(6, 6)
        Me.Panel202.Name = "Panel202"
        Me.Panel202.Size = New System.Drawing.Size(200, 100)
        Me.Panel202.TabIndex = 6
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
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
        'PrintDocument1
        '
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
        Me.TabControl1.TabIndex = 17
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
        Me.PictureBox101.Location = New System.Drawing.Point(274, 153)
        Me.PictureBox101.Name = "PictureBox101"
        Me.PictureBox101.Size = New System.Drawing.Size(201, 80)
        Me.PictureBox101.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox101.TabIndex = 11
        Me.PictureBox101.TabStop = False
        '
        'GroupBox103
        '
        Me.GroupBox103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox103.Controls.Add(Me.InputBox103)
        Me.GroupBox103.Controls.Add(Me.InputBox102)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 270)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(621, 75)
        Me.GroupBox103.TabIndex = 10
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Výsledek"
        '
        'GroupBox102
        '
        Me.GroupBox102.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox102.Controls.Add(Me.InputBox101)
        Me.GroupBox102.Location = New System.Drawing.Point(6, 100)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(621, 170)
        Me.GroupBox102.TabIndex = 9
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "Zadání"
        '
        'GroupBox101
        '
        Me.GroupBox101.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox101.Controls.Add(Me.CheckBox103)
        Me.GroupBox101.Controls.Add(Me.CheckBox102)
        Me.GroupBox101.Controls.Add(Me.CheckBox101)
        Me.GroupBox101.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox101.Name = "GroupBox101"
        Me.GroupBox101.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox101.TabIndex = 8
        Me.GroupBox101.TabStop = False
        Me.GroupBox101.Text = "Neznámá hodnota"
        '
        'CheckBox103
        '
        Me.CheckBox103.AutoSize = True
        Me.CheckBox103.Location = New System.Drawing.Point(24, 68)
        Me.CheckBox103.Name = "CheckBox103"
        Me.CheckBox103.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox103.TabIndex = 2
        Me.CheckBox103.Text = "CheckBox6"
        Me.CheckBox103.UseVisualStyleBackColor = True
        '
        'CheckBox102
        '
        Me.CheckBox102.AutoSize = True
        Me.CheckBox102.Location = New System.Drawing.Point(24, 44)
        Me.CheckBox102.Name = "CheckBox102"
        Me.CheckBox102.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox102.TabIndex = 1
        Me.CheckBox102.Text = "CheckBox5"
        Me.CheckBox102.UseVisualStyleBackColor = True
        '
        'CheckBox101
        '
        Me.CheckBox101.AutoSize = True
        Me.CheckBox101.Location = New System.Drawing.Point(24, 20)
        Me.CheckBox101.Name = "CheckBox101"
        Me.CheckBox101.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox101.TabIndex = 0
        Me.CheckBox101.Text = "CheckBox4"
        Me.CheckBox101.UseVisualStyleBackColor = True
        '
        'Panel102
        '
        Me.Panel102.Location = New System.Drawing.Point(6, 6)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(467, 262)
        Me.Panel102.TabIndex = 7
        '
        'InputBox3
        '
        Me.InputBox3.BackColor = System.Drawing.Color.Transparent
        Me.InputBox3.Location = New System.Drawing.Point(24, 47)
        Me.InputBox3.Name = "InputBox3"
        Me.InputBox3.Size = New System.Drawing.Size(423, 21)
        Me.InputBox3.TabIndex = 1
        Me.InputBox3.TabStop = False
        Me.InputBox3.Visible_Jednotka = False
        Me.InputBox3.Visible_Popis = False
        Me.InputBox3.Visible_TextBox = False
        '
        'InputBox2
        '
        Me.InputBox2.BackColor = System.Drawing.Color.Transparent
        Me.InputBox2.Location = New System.Drawing.Point(24, 19)
        Me.InputBox2.Name = "InputBox2"
        Me.InputBox2.Size = New System.Drawing.Size(423, 21)
        Me.InputBox2.TabIndex = 0
        Me.InputBox2.TabStop = False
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
        'InputBox103
        '
        Me.InputBox103.BackColor = System.Drawing.Color.Transparent
        Me.InputBox103.Location = New System.Drawing.Point(24, 47)
        Me.InputBox103.Name = "InputBox103"
        Me.InputBox103.Size = New System.Drawing.Size(423, 21)
        Me.InputBox103.TabIndex = 1
        Me.InputBox103.TabStop = False
        Me.InputBox103.Visible_Jednotka = False
        Me.InputBox103.Visible_Popis = False
        Me.InputBox103.Visible_TextBox = False
        '
        'InputBox102
        '
        Me.InputBox102.BackColor = System.Drawing.Color.Transparent
        Me.InputBox102.Location = New System.Drawing.Point(24, 19)
        Me.InputBox102.Name = "InputBox102"
        Me.InputBox102.Size = New System.Drawing.Size(423, 21)
        Me.InputBox102.TabIndex = 0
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
        Me.InputBox101.Visible_Jednotka = False
        Me.InputBox101.Visible_Popis = False
        Me.InputBox101.Visible_TextBox = False
        '
        'InputBox205
        '
        Me.InputBox205.BackColor = System.Drawing.Color.Transparent
        Me.InputBox205.Location = New System.Drawing.Point(24, 19)
        Me.InputBox205.Name = "InputBox205"
        Me.InputBox205.Size = New System.Drawing.Size(423, 21)
        Me.InputBox205.TabIndex = 0
        Me.InputBox205.TabStop = False
        Me.InputBox205.Visible_Jednotka = False
        Me.InputBox205.Visible_Popis = False
        Me.InputBox205.Visible_TextBox = False
        '
        'InputBox204
        '
        Me.InputBox204.BackColor = System.Drawing.Color.Transparent
        Me.InputBox204.Location = New System.Drawing.Point(24, 102)
        Me.InputBox204.Name = "InputBox204"
        Me.InputBox204.Size = New System.Drawing.Size(423, 21)
        Me.InputBox204.TabIndex = 4
        Me.InputBox204.Visible_Jednotka = False
        Me.InputBox204.Visible_Popis = False
        Me.InputBox204.Visible_TextBox = False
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
        'Veliciny_StrUIR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 470)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Veliciny_StrUIR"
        Me.Text = "Veliciny_StrUIR"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox203.ResumeLayout(False)
        Me.GroupBox202.ResumeLayout(False)
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox101, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox102.ResumeLayout(False)
        Me.GroupBox101.ResumeLayout(False)
        Me.GroupBox101.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox1 As EasyElectro.InputBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox2 As EasyElectro.InputBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox3 As EasyElectro.InputBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox203 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox205 As EasyElectro.InputBox
    Friend WithEvents GroupBox202 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox204 As EasyElectro.InputBox
    Friend WithEvents InputBox203 As EasyElectro.InputBox
    Friend WithEvents InputBox202 As EasyElectro.InputBox
    Friend WithEvents InputBox201 As EasyElectro.InputBox
    Friend WithEvents Panel202 As System.Windows.Forms.Panel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents GeneralIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents ModulIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox101 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox103 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox103 As EasyElectro.InputBox
    Friend WithEvents InputBox102 As EasyElectro.InputBox
    Friend WithEvents GroupBox102 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox101 As EasyElectro.InputBox
    Friend WithEvents GroupBox101 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox103 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox102 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox101 As System.Windows.Forms.CheckBox
End Class
