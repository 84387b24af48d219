Partial Class Zapojeni_Delice
    Inherits System.Windows.Forms.Form

    Friend WithEvents InputBox2 As EasyElectro.InputBox
    Friend WithEvents InputBox1 As EasyElectro.InputBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents InputBox4 As EasyElectro.InputBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox5 As EasyElectro.InputBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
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
    Friend WithEvents InputBox105 As EasyElectro.InputBox
    Friend WithEvents InputBox104 As EasyElectro.InputBox
    Friend WithEvents GroupBox102 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox103 As EasyElectro.InputBox
    Friend WithEvents InputBox102 As EasyElectro.InputBox
    Friend WithEvents InputBox101 As EasyElectro.InputBox
    Friend WithEvents GroupBox101 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton102 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton101 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents InputBox6 As EasyElectro.InputBox
    Friend WithEvents InputBox107 As EasyElectro.InputBox
    Friend WithEvents InputBox106 As EasyElectro.InputBox
    Friend WithEvents RadioButton105 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton104 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton103 As System.Windows.Forms.RadioButton
End Class
