<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Veliciny_Energie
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
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.InputBox3 = New InputBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.InputBox2 = New InputBox
        Me.InputBox1 = New InputBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox103 = New System.Windows.Forms.GroupBox
        Me.InputBox103 = New InputBox
        Me.GroupBox102 = New System.Windows.Forms.GroupBox
        Me.InputBox102 = New InputBox
        Me.InputBox101 = New InputBox
        Me.GroupBox101 = New System.Windows.Forms.GroupBox
        Me.RadioButton103 = New System.Windows.Forms.RadioButton
        Me.RadioButton102 = New System.Windows.Forms.RadioButton
        Me.RadioButton101 = New System.Windows.Forms.RadioButton
        Me.Panel102 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Line1 = New System.Windows.Forms.PictureBox
        Me.ModulIcon = New System.Windows.Forms.PictureBox
        Me.GeneralIcon = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox103.SuspendLayout()
        Me.GroupBox102.SuspendLayout()
        Me.GroupBox101.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.TabControl1.Size = New System.Drawing.Size(641, 400)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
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
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.InputBox2)
        Me.GroupBox2.Controls.Add(Me.InputBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 105)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(621, 76)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zadání"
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Neznámá hodnota"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(24, 66)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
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
        'GroupBox103
        '
        Me.GroupBox103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox103.Controls.Add(Me.InputBox103)
        Me.GroupBox103.Location = New System.Drawing.Point(6, 254)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(621, 48)
        Me.GroupBox103.TabIndex = 10
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Výsledek"
        '
        'InputBox103
        '
        Me.InputBox103.BackColor = System.Drawing.Color.Transparent
        Me.InputBox103.Location = New System.Drawing.Point(24, 19)
        Me.InputBox103.Name = "InputBox103"
        Me.InputBox103.Size = New System.Drawing.Size(423, 21)
        Me.InputBox103.TabIndex = 0
        Me.InputBox103.TabStop = False
        Me.InputBox103.Visible_Jednotka = False
        Me.InputBox103.Visible_Popis = False
        Me.InputBox103.Visible_TextBox = False
        '
        'GroupBox102
        '
        Me.GroupBox102.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox102.Controls.Add(Me.InputBox102)
        Me.GroupBox102.Controls.Add(Me.InputBox101)
        Me.GroupBox102.Location = New System.Drawing.Point(6, 172)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(621, 76)
        Me.GroupBox102.TabIndex = 9
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "Zadání"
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
        'GroupBox101
        '
        Me.GroupBox101.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox101.Controls.Add(Me.RadioButton103)
        Me.GroupBox101.Controls.Add(Me.RadioButton102)
        Me.GroupBox101.Controls.Add(Me.RadioButton101)
        Me.GroupBox101.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox101.Name = "GroupBox101"
        Me.GroupBox101.Size = New System.Drawing.Size(621, 93)
        Me.GroupBox101.TabIndex = 8
        Me.GroupBox101.TabStop = False
        Me.GroupBox101.Text = "Neznámá hodnota"
        '
        'RadioButton103
        '
        Me.RadioButton103.AutoSize = True
        Me.RadioButton103.Location = New System.Drawing.Point(24, 66)
        Me.RadioButton103.Name = "RadioButton103"
        Me.RadioButton103.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton103.TabIndex = 2
        Me.RadioButton103.Text = "RadioButton4"
        Me.RadioButton103.UseVisualStyleBackColor = True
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
        Me.Panel1.TabIndex = 12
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
        'Veliciny_Energie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 470)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Veliciny_Energie"
        Me.Text = "Veliciny_Energie"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox103.ResumeLayout(False)
        Me.GroupBox102.ResumeLayout(False)
        Me.GroupBox101.ResumeLayout(False)
        Me.GroupBox101.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox3 As InputBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox2 As InputBox
    Friend WithEvents InputBox1 As InputBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents ModulIcon As System.Windows.Forms.PictureBox
    Friend WithEvents GeneralIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents GroupBox103 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox103 As InputBox
    Friend WithEvents GroupBox102 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox102 As InputBox
    Friend WithEvents InputBox101 As InputBox
    Friend WithEvents GroupBox101 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton103 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton102 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton101 As System.Windows.Forms.RadioButton
End Class
