Imports System.Drawing.Printing

Partial Public Class Zapojeni_Usmernovace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ovládací prvek zvolené záložky podle čísla: záložka 0 má InputBox1..11, záložka 1 InputBox101..111 atd.
    ''' </summary>
    Private Function Prvek(ByVal Nazev As String, ByVal Zalozka As Integer, ByVal Cislo As Integer) As Control
        Return Me.Controls.Find(Nazev & (Zalozka * 100 + Cislo), True)(0)
    End Function

    Private Function Pole(ByVal Zalozka As Integer, ByVal Cislo As Integer) As InputBox
        Return CType(Prvek("InputBox", Zalozka, Cislo), InputBox)
    End Function

    ''' <summary>
    ''' Usměrňovač zvolené záložky (jednocestný, dvoucestný se středem vinutí, můstkový, symetrický):
    ''' z primárního napětí, sekundárního nebo výstupního napětí, výstupního proudu a účinnosti
    ''' transformátoru spočte neznámé napětí, namáhání diod, výkon transformátoru, filtrační
    ''' kondenzátor (zvlnění 10 %) a pojistku v primárním vinutí.
    ''' </summary>
    Public Sub Vypocet()
        Dim [Global] As String = Language & "/Global/"
        Dim T As Integer = TabControl1.SelectedIndex
        Dim Vstupy() As InputBox = {Pole(T, 1), Pole(T, 2), Pole(T, 3), Pole(T, 4)}
        For Each Vstup As InputBox In Vstupy
            If Vstup.ErrorProvider.GetError(Vstup.TextBox) <> "" Then
                MessageBox.Show(Translate([Global] & "Info02", "Oprav všechny chyby") & ".", Translate([Global] & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        For Each Vstup As InputBox In Vstupy
            If Vstup.TextBox.Text = String.Empty Then
                Vstup.Focus()
                Exit Sub
            End If
        Next
        Try
            Dim Filtr As Boolean = CType(Prvek("CheckBox", T, 1), CheckBox).Checked
            Dim Pojistka As Boolean = CType(Prvek("CheckBox", T, 2), CheckBox).Checked
            Dim HledatSekundar As Boolean = CType(Prvek("RadioButton", T, 1), RadioButton).Checked
            Dim Up As Double = CDbl(Vstupy(0).TextBox.Text)
            Dim Zadane As Double = CDbl(Vstupy(1).TextBox.Text)
            Dim I As Double = CDbl(Vstupy(2).TextBox.Text)
            If Vstupy(2).JednotkaCombo.SelectedIndex = 0 Then I = I / 1000
            Dim Ucinnost As Double = CDbl(Vstupy(3).TextBox.Text) / 100

            'počet diod v cestě proudu; střední hodnota neflitrovaného napětí k vrcholu; kmitočet zvlnění;
            'závěrné napětí diody k vrcholu (bez/s filtrací); podíl proudu diodou; činitel výkonu transformátoru
            Dim Diody() As Integer = {1, 1, 2, 1}
            Dim Stredni() As Double = {1 / PI, 2 / PI, 2 / PI, 2 / PI}
            Dim Zvlneni() As Double = {50, 100, 100, 100}
            Dim Zaverne() As Double = {1, 2, 1, 2}
            Dim ZaverneFiltr() As Double = {2, 2, 1, 2}
            Dim ProudDiody() As Double = {1, 0.5, 0.5, 0.5}
            Dim Vykon() As Double = {1.57, 1.57, 1.11, 2.22}

            Dim Ud As Double = Diody(T) * UbytekDiody
            Dim Us, U, Vrchol As Double
            If HledatSekundar Then
                U = Zadane
                Vrchol = IIf(Filtr, U, U / Stredni(T))
                Us = (Vrchol + Ud) / Math.Sqrt(2)
                Pole(T, 5).Vysledek.Text = Format(Us, Desetiny)
            Else
                Us = Zadane
                Vrchol = Us * Math.Sqrt(2) - Ud
                U = IIf(Filtr, Vrchol, Vrchol * Stredni(T))
                Pole(T, 5).Vysledek.Text = Format(U, Desetiny)
            End If
            If Vrchol <= 0 Then
                SmazatVysledky()
                Exit Sub
            End If

            Dim P As Double = Vykon(T) * Us * I / Ucinnost
            Pole(T, 6).Vysledek.Text = Format(IIf(Filtr, ZaverneFiltr(T), Zaverne(T)) * Us * Math.Sqrt(2), Desetiny)
            Pole(T, 7).Vysledek.Text = Format(ProudDiody(T) * I, Desetiny)
            Pole(T, 8).Vysledek.Text = Format(P, Desetiny)
            If Filtr Then
                Pole(T, 9).Vysledek.Text = Format(I / (Zvlneni(T) * 0.1 * U) * 1000000, Desetiny)
                Pole(T, 10).Vysledek.Text = Format(Vrchol, Desetiny)
                Pole(T, 11).Vysledek.Text = Format(P / Up, Desetiny)
            Else
                Pole(T, 9).Vysledek.Text = Format(P / Up, Desetiny)
            End If
        Catch ex As Exception
            StandardChyba()
        End Try
    End Sub

    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(46)

        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        NahrajList()

        Dim Klice() As String = {"", "2", "3", "4"}
        Dim Cisla() As String = {"0", "10", "20", "30"}
        For T As Integer = 0 To 3
            For Cislo As Integer = 1 To 11
                With Pole(T, Cislo)
                    .Popis.Visible = True
                    .TextBox.Visible = (Cislo <= 4)
                    .Vysledek.Visible = (Cislo > 4)
                    .Vysledek.Text = String.Empty
                    .Jednotka.Visible = (Cislo <> 3)
                    .JednotkaCombo.Visible = (Cislo = 3)
                    .Jednotka.Text = Choose(Cislo, "V", "V", "", "%", "V", "V", "A", "VA", "A", "V", "A")
                End With
            Next
            With Pole(T, 3).JednotkaCombo.Items
                .Clear()
                .Add("mA")
                .Add("A")
            End With
            Pole(T, 3).JednotkaCombo.SelectedIndex = 1
            Pole(T, 1).TextBox.Text = ReadSetting("Setting\Zapojeni_Usmernovace", "UPrim" & Klice(T))
            Pole(T, 4).TextBox.Text = ReadSetting("Setting\Zapojeni_Usmernovace", "UTr" & Klice(T))
            CType(Prvek("CheckBox", T, 1), CheckBox).Checked = (ReadSetting("Setting\Zapojeni_Usmernovace", "Check" & Cisla(T) & "1") = "1")
            CType(Prvek("CheckBox", T, 2), CheckBox).Checked = (ReadSetting("Setting\Zapojeni_Usmernovace", "Check" & Cisla(T) & "2") = "1")
            If ReadSetting("Setting\Zapojeni_Usmernovace", "Action" & Klice(T)) = "2" Then
                CType(Prvek("RadioButton", T, 2), RadioButton).Checked = True
            Else
                CType(Prvek("RadioButton", T, 1), RadioButton).Checked = True
            End If
        Next

        Dim Tab As String = ReadSetting("Setting\Zapojeni_Usmernovace", "TabPage")
        If Tab = "1" Or Tab = "2" Or Tab = "3" Then TabControl1.SelectTab(CInt(Tab)) Else TabControl1.SelectTab(0)

        RadioSet()
        CheckSet()
    End Sub

    Private Sub CheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click, CheckBox2.Click, _
    CheckBox101.Click, CheckBox102.Click, CheckBox201.Click, CheckBox202.Click, CheckBox301.Click, CheckBox302.Click
        CheckChanged()
    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, _
    RadioButton2.CheckedChanged, RadioButton101.CheckedChanged, RadioButton102.CheckedChanged, RadioButton201.CheckedChanged, _
    RadioButton202.CheckedChanged, RadioButton301.CheckedChanged, RadioButton302.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then RadioChanged()
    End Sub

    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Zapojeni_Usmernovace", "TabPage", e.TabPageIndex.ToString)
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text
        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom
            X1 = .Margins.Left
            X2 = X1 + 30
        End With
        itm = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim MarginBounds As Rectangle = e.MarginBounds
        Dim T As Integer = TabControl1.SelectedIndex
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        'Header
        e.Graphics.DrawString(Label1.Text & " - " & TabControl1.SelectedTab.Text, tableFont, Brushes.Black, _
        MarginBounds.Left + ModulIcon.Width + 5, MarginBounds.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        e.Graphics.DrawImage(ModulIcon.Image, New Rectangle(MarginBounds.Left, MarginBounds.Top, ModulIcon.Width, ModulIcon.Height))
        Dim pero As Pen = New Pen(Color.Black, 3)
        e.Graphics.DrawLine(pero, MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5, _
        MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5)
        pero.Dispose()
        Y = MarginBounds.Top + ModulIcon.Height + 30

        'Zadani s volbami, vysledek
        TiskSkupiny(e.Graphics, CType(Prvek("GroupBox", T, 2), GroupBox), Y, X1, X2, headerFont, itemFont)
        For Cislo As Integer = 1 To 2
            Dim Volba As CheckBox = CType(Prvek("CheckBox", T, Cislo), CheckBox)
            If Volba.Checked Then
                e.Graphics.DrawString(Volba.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height
            End If
        Next
        Y += 20
        TiskSkupiny(e.Graphics, CType(Prvek("GroupBox", T, 3), GroupBox), Y, X1, X2, headerFont, itemFont)

        'Footer
        pero = New Pen(Color.Black, 1)
        e.Graphics.DrawLine(pero, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28, _
        MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28)
        pero.Dispose()
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 22)

        itm += 1
        e.HasMorePages = False
    End Sub

End Class
