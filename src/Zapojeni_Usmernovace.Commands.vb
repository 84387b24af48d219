' A form for rectifier circuits (half-wave, two-way, bridge and symmetric, per its fallback
' captions) gets its print commands, caption loading and saving of inputs on close here. All three
' print paths use PrintDocument1 and send any exception to StandardChyba. NahrajList fills the
' four tab pages with the same pattern. Within each page, control numbers are offset by 0, 100,
' 200 or 300. It then stacks each page's group boxes from the sizes the controls have after the
' new text is set.
Option Strict On
Option Explicit On
Imports System.Math
Imports System.Drawing.Printing
Partial Public Class Zapojeni_Usmernovace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new preview dialog is made on each call and disposed in Finally, so it is released even
    ''' when ShowDialog throws. The dialog opens maximized with anti-aliased rendering.
    ''' </summary>
    Public Sub TiskNahled()
        Dim pd As New PrintPreviewDialog
        Try
            pd.UseAntiAlias = True
            pd.Document = PrintDocument1
            pd.WindowState = FormWindowState.Maximized
            pd.ShowDialog()
        Catch
            StandardChyba()
        Finally
            pd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints straight away with PrintDocument1's current settings and shows no dialog.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Binding PrintDialog1 to PrintDocument1 makes the printer and page choices made in the dialog
    ''' apply to that document. The document prints only when the user confirms with OK. Cancel
    ''' prints nothing and leaves tLandscape unchanged.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim objResult As DialogResult = PrintDialog1.ShowDialog
            If objResult = DialogResult.OK Then
                ' The landscape flag is copied into the form field tLandscape before Print starts.
                ' The field then holds the orientation picked in this dialog while the document
                ' prints.
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' Every Translate call takes a key made of a language-folder prefix plus an item name, and a
    ''' Czech text to use as the fallback. The group box captions come from the shared Global
    ''' section. The output-voltage and output-current labels reuse keys from the Zapojeni_Delice
    ''' section, so changing those entries also changes this form.
    ''' </summary>
    Private Sub NahrajList()
        Dim cesta As String = Language & "/Zapojeni_Usmernovace/"
        Dim [Global] As String = Language & "/Global/"
        Dim Delice As String = Language & "/Zapojeni_Delice/"
        Dim CK As String = Language & "/Prev_CKKeramika/"
        Dim Frekvence As String = Language & "/Veliciny_Frekvence/"

        ' The first of four blocks that differ only in control numbers. Any change to one block
        ' has to be repeated in the other three to keep the tabs alike.
        TabPage1.Text = Translate(cesta & "TabPage01", "Jednocestný usměrňovač")
        GroupBox1.Text = Translate([Global] & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate([Global] & "Group03", "Zadání")
        GroupBox3.Text = Translate([Global] & "Group04", "Výsledek")
        ' Unit symbols such as " [ Us ]" are added outside Translate. They stay the same in every
        ' language.
        RadioButton1.Text = Translate(cesta & "Radio01", "Sekundární napětí") & " [ Us ]"
        RadioButton2.Text = Translate(Delice & "Radio02", "Výstupní napětí") & " [ U ]"
        InputBox1.Popis.Text = Translate(cesta & "Item01", "Primární napětí") & " [ Up ]"
        InputBox3.Popis.Text = Translate(Delice & "Radio105", "Výstupní proud") & " [ I ]"
        InputBox4.Popis.Text = Translate(cesta & "Item04", "Účinnost transformátoru")
        CheckBox1.Text = Translate(cesta & "Check01", "Filtrace výstupního napětí")
        CheckBox2.Text = Translate(cesta & "Check02", "Pojistka na vstupu transformátoru")
        InputBox6.Popis.Text = Translate(cesta & "Item06", "Maximální napětí na diodě")
        InputBox7.Popis.Text = Translate(cesta & "Item07", "Maximální proud diody") & " [ Is ]"
        InputBox8.Popis.Text = Translate(cesta & "Item08", "Minimální výkon transformátoru")
        ' Layout runs after the captions are set, so sizes reflect the translated text. Each group
        ' box height is its last control's bottom edge plus a 10 px margin. For example,
        ' RadioButton2.Top 40 and Height 17 give a height of 67, and the next box then sits 5 px
        ' lower at GroupBox1.Top + 72. These steps must run in this order, because each Top is
        ' computed from a height set just before it.
        GroupBox1.Height = RadioButton2.Top + RadioButton2.Height + 10
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = CheckBox1.Top + CheckBox1.Height + 10
        ' The second check box is placed 30 px to the right of the first one's current width. If
        ' that width follows the translated text, the gap stays at 30 px in every language.
        CheckBox2.Left = CheckBox1.Left + CheckBox1.Width + 30
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5

        TabPage2.Text = Translate(cesta & "TabPage02", "Dvojcestný usměrňovač")
        GroupBox101.Text = Translate([Global] & "Group02", "Neznámá hodnota")
        GroupBox102.Text = Translate([Global] & "Group03", "Zadání")
        GroupBox103.Text = Translate([Global] & "Group04", "Výsledek")
        RadioButton101.Text = Translate(cesta & "Radio01", "Sekundární napětí") & " [ Us ]"
        RadioButton102.Text = Translate(Delice & "Radio02", "Výstupní napětí") & " [ U ]"
        InputBox101.Popis.Text = Translate(cesta & "Item01", "Primární napětí") & " [ Up ]"
        InputBox103.Popis.Text = Translate(Delice & "Radio105", "Výstupní proud") & " [ I ]"
        InputBox104.Popis.Text = Translate(cesta & "Item04", "Účinnost transformátoru")
        CheckBox101.Text = Translate(cesta & "Check01", "Filtrace výstupního napětí")
        CheckBox102.Text = Translate(cesta & "Check02", "Pojistka na vstupu transformátoru")
        InputBox106.Popis.Text = Translate(cesta & "Item06", "Maximální napětí na diodě")
        InputBox107.Popis.Text = Translate(cesta & "Item07", "Maximální proud diody") & " [ Is ]"
        InputBox108.Popis.Text = Translate(cesta & "Item08", "Minimální výkon transformátoru")
        GroupBox101.Height = RadioButton102.Top + RadioButton102.Height + 10
        GroupBox102.Top = GroupBox101.Top + GroupBox101.Height + 5
        GroupBox102.Height = CheckBox101.Top + CheckBox101.Height + 10
        CheckBox102.Left = CheckBox101.Left + CheckBox101.Width + 30
        GroupBox103.Top = GroupBox102.Top + GroupBox102.Height + 5

        TabPage3.Text = Translate(cesta & "TabPage03", "Můstkový usměrňovač")
        GroupBox201.Text = Translate([Global] & "Group02", "Neznámá hodnota")
        GroupBox202.Text = Translate([Global] & "Group03", "Zadání")
        GroupBox203.Text = Translate([Global] & "Group04", "Výsledek")
        RadioButton201.Text = Translate(cesta & "Radio01", "Sekundární napětí") & " [ Us ]"
        RadioButton202.Text = Translate(Delice & "Radio02", "Výstupní napětí") & " [ U ]"
        InputBox201.Popis.Text = Translate(cesta & "Item01", "Primární napětí") & " [ Up ]"
        InputBox203.Popis.Text = Translate(Delice & "Radio105", "Výstupní proud") & " [ I ]"
        InputBox204.Popis.Text = Translate(cesta & "Item04", "Účinnost transformátoru")
        CheckBox201.Text = Translate(cesta & "Check01", "Filtrace výstupního napětí")
        CheckBox202.Text = Translate(cesta & "Check02", "Pojistka na vstupu transformátoru")
        InputBox206.Popis.Text = Translate(cesta & "Item06", "Maximální napětí na diodě")
        InputBox207.Popis.Text = Translate(cesta & "Item07", "Maximální proud diody") & " [ Is ]"
        InputBox208.Popis.Text = Translate(cesta & "Item08", "Minimální výkon transformátoru")
        GroupBox201.Height = RadioButton202.Top + RadioButton202.Height + 10
        GroupBox202.Top = GroupBox201.Top + GroupBox201.Height + 5
        GroupBox202.Height = CheckBox201.Top + CheckBox201.Height + 10
        CheckBox202.Left = CheckBox201.Left + CheckBox201.Width + 30
        GroupBox203.Top = GroupBox202.Top + GroupBox202.Height + 5

        TabPage4.Text = Translate(cesta & "TabPage04", "Symetrický usměrňovač")
        GroupBox301.Text = Translate([Global] & "Group02", "Neznámá hodnota")
        GroupBox302.Text = Translate([Global] & "Group03", "Zadání")
        GroupBox303.Text = Translate([Global] & "Group04", "Výsledek")
        RadioButton301.Text = Translate(cesta & "Radio01", "Sekundární napětí") & " [ Us ]"
        RadioButton302.Text = Translate(Delice & "Radio02", "Výstupní napětí") & " [ U ]"
        InputBox301.Popis.Text = Translate(cesta & "Item01", "Primární napětí") & " [ Up ]"
        InputBox303.Popis.Text = Translate(Delice & "Radio105", "Výstupní proud") & " [ I ]"
        InputBox304.Popis.Text = Translate(cesta & "Item04", "Účinnost transformátoru")
        CheckBox301.Text = Translate(cesta & "Check01", "Filtrace výstupního napětí")
        CheckBox302.Text = Translate(cesta & "Check02", "Pojistka na vstupu transformátoru")
        InputBox306.Popis.Text = Translate(cesta & "Item06", "Maximální napětí na diodě")
        InputBox307.Popis.Text = Translate(cesta & "Item07", "Maximální proud diody") & " [ Is ]"
        InputBox308.Popis.Text = Translate(cesta & "Item08", "Minimální výkon transformátoru")
        GroupBox301.Height = RadioButton302.Top + RadioButton302.Height + 10
        GroupBox302.Top = GroupBox301.Top + GroupBox301.Height + 5
        GroupBox302.Height = CheckBox301.Top + CheckBox301.Height + 10
        CheckBox302.Left = CheckBox301.Left + CheckBox301.Width + 30
        GroupBox303.Top = GroupBox302.Top + GroupBox302.Height + 5
    End Sub

    ''' <summary>
    ''' When the form closes, it saves the primary-voltage and efficiency fields of each tab as raw
    ''' text under the Setting\Zapojeni_Usmernovace section. The first tab uses the keys UPrim and
    ''' UTr, and tabs two to four add the suffixes 2, 3 and 4. An empty field is skipped, so the
    ''' value saved earlier for that key stays in place. The text is not parsed or checked before it
    ''' is saved.
    ''' </summary>
    Private Sub Me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Nastavení aktuálních hodnot do registrů
        If InputBox1.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim", InputBox1.TextBox.Text)
        If InputBox4.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UTr", InputBox4.TextBox.Text)
        If InputBox101.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim2", InputBox101.TextBox.Text)
        If InputBox104.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UTr2", InputBox104.TextBox.Text)
        If InputBox201.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim3", InputBox201.TextBox.Text)
        If InputBox204.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UTr3", InputBox204.TextBox.Text)
        If InputBox301.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UPrim4", InputBox301.TextBox.Text)
        If InputBox304.TextBox.Text <> String.Empty Then Module1.SaveSetting("Setting\Zapojeni_Usmernovace", "UTr4", InputBox304.TextBox.Text)
    End Sub

End Class
