<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TextBox = New System.Windows.Forms.TextBox
        Me.Popis = New System.Windows.Forms.Label
        Me.Tecky = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.JednotkaCombo = New System.Windows.Forms.ComboBox
        Me.Vysledek = New System.Windows.Forms.Label
        Me.PopisVyber = New System.Windows.Forms.ComboBox
        Me.Jednotka = New System.Windows.Forms.Label
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox
        '
        Me.TextBox.Location = New System.Drawing.Point(220, 0)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Size = New System.Drawing.Size(140, 20)
        Me.TextBox.TabIndex = 2
        Me.TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Popis
        '
        Me.Popis.AutoSize = True
        Me.Popis.Location = New System.Drawing.Point(3, 3)
        Me.Popis.MaximumSize = New System.Drawing.Size(200, 13)
        Me.Popis.Name = "Popis"
        Me.Popis.Size = New System.Drawing.Size(33, 13)
        Me.Popis.TabIndex = 0
        Me.Popis.Text = "Popis"
        '
        'Tecky
        '
        Me.Tecky.AutoSize = True
        Me.Tecky.Location = New System.Drawing.Point(3, 3)
        Me.Tecky.Name = "Tecky"
        Me.Tecky.Size = New System.Drawing.Size(211, 13)
        Me.Tecky.TabIndex = 1
        Me.Tecky.Text = "...................................................................."
        '
        'JednotkaCombo
        '
        Me.JednotkaCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.JednotkaCombo.FormattingEnabled = True
        Me.JednotkaCombo.Location = New System.Drawing.Point(366, 0)
        Me.JednotkaCombo.Name = "JednotkaCombo"
        Me.JednotkaCombo.Size = New System.Drawing.Size(57, 21)
        Me.JednotkaCombo.TabIndex = 6
        Me.JednotkaCombo.Visible = False
        '
        'Vysledek
        '
        Me.Vysledek.Location = New System.Drawing.Point(220, 3)
        Me.Vysledek.Name = "Vysledek"
        Me.Vysledek.Size = New System.Drawing.Size(140, 13)
        Me.Vysledek.TabIndex = 3
        Me.Vysledek.Text = "Vysledek"
        Me.Vysledek.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Vysledek.Visible = False
        '
        'PopisVyber
        '
        Me.PopisVyber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PopisVyber.FormattingEnabled = True
        Me.PopisVyber.Location = New System.Drawing.Point(221, 0)
        Me.PopisVyber.Name = "PopisVyber"
        Me.PopisVyber.Size = New System.Drawing.Size(140, 21)
        Me.PopisVyber.TabIndex = 4
        Me.PopisVyber.Visible = False
        '
        'Jednotka
        '
        Me.Jednotka.Location = New System.Drawing.Point(366, 3)
        Me.Jednotka.Name = "Jednotka"
        Me.Jednotka.Size = New System.Drawing.Size(57, 13)
        Me.Jednotka.TabIndex = 5
        Me.Jednotka.Text = "Jednotka"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'InputBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Jednotka)
        Me.Controls.Add(Me.PopisVyber)
        Me.Controls.Add(Me.Vysledek)
        Me.Controls.Add(Me.JednotkaCombo)
        Me.Controls.Add(Me.Popis)
        Me.Controls.Add(Me.TextBox)
        Me.Controls.Add(Me.Tecky)
        Me.Name = "InputBox"
        Me.Size = New System.Drawing.Size(423, 21)
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Popis As System.Windows.Forms.Label
    Friend WithEvents Tecky As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents JednotkaCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Vysledek As System.Windows.Forms.Label
    Friend WithEvents PopisVyber As System.Windows.Forms.ComboBox
    Friend WithEvents Jednotka As System.Windows.Forms.Label
    Public WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider

End Class
