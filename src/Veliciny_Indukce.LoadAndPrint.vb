Imports System.Drawing.Printing

Partial Public Class Veliciny_Indukce
    Inherits System.Windows.Forms.Form

#Region " Tisk "
    Public Sub TiskNahled()
        Dim dlg As New PrintPreviewDialog
        Try
            dlg.UseAntiAlias = True
            dlg.Document = PrintDocument1
            dlg.WindowState = FormWindowState.Maximized
            dlg.ShowDialog()
        Catch
            StandardChyba()
        Finally
            dlg.Dispose()
        End Try
    End Sub

    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = Me.PrintDocument1
            If PrintDialog1.ShowDialog = DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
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
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        'Header: nazev stranky a zalozky, ikona, linka
        e.Graphics.DrawString(Label1.Text & " - " & TabControl1.SelectedTab.Text, tableFont, Brushes.Black, _
        MarginBounds.Left + ModulIcon.Width + 5, MarginBounds.Top + ModulIcon.Height / 2 - tableFont.Height / 2)
        e.Graphics.DrawImage(ModulIcon.Image, New Rectangle(MarginBounds.Left, MarginBounds.Top, ModulIcon.Width, ModulIcon.Height))
        Dim pero As Pen = New Pen(Color.Black, 3)
        e.Graphics.DrawLine(pero, MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5, _
        MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + ModulIcon.Height + 5)
        pero.Dispose()
        Y = MarginBounds.Top + ModulIcon.Height + 30

        'Zadani a vysledek zvolene zalozky: viditelne radky s popisem, hodnotou a jednotkou
        Dim Skupiny() As GroupBox
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Skupiny = New GroupBox() {GroupBox2, GroupBox3}
        ElseIf TabControl1.SelectedTab.Name = "TabPage2" Then
            Skupiny = New GroupBox() {GroupBox102, GroupBox103}
        Else
            Skupiny = New GroupBox() {GroupBox202, GroupBox203}
        End If
        For Each Skupina As GroupBox In Skupiny
            TiskSkupiny(e.Graphics, Skupina, Y, X1, X2, headerFont, itemFont)
        Next

        'Footer
        pero = New Pen(Color.Black, 1)
        e.Graphics.DrawLine(pero, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28, _
        MarginBounds.Width + MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 28)
        pero.Dispose()
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, MarginBounds.Left, MarginBounds.Top + MarginBounds.Height - 22)
        Dim pocet As SizeF = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, MarginBounds.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, MarginBounds.Width + MarginBounds.Left - pocet.Width, MarginBounds.Top + MarginBounds.Height - 22)

        itm += 1
        e.HasMorePages = False
    End Sub
#End Region

#Region " Jazyk aplikace "
    Private Sub NahrajList()
        Dim LngMod As String = Language & "/Veliciny_Indukce/"
        Dim LngAppl As String = Language & "/Global/"

        TabPage1.Text = Translate(LngMod & "TabPage01", "Jednovrstvá cívka")
        TabPage2.Text = Translate(LngMod & "TabPage02", "Vícevrstvá cívka")
        TabPage3.Text = Translate(LngMod & "TabPage03", "Hrníčkové jádro")

        RadioButton1.Text = Translate(LngMod & "Radio01", "Indukčnost")
        RadioButton2.Text = Translate(LngMod & "Radio02", "Počet závitů")
        RadioButton101.Text = RadioButton1.Text
        RadioButton102.Text = RadioButton2.Text
        RadioButton201.Text = RadioButton1.Text
        RadioButton202.Text = RadioButton2.Text

        GroupBox1.Text = Translate(LngAppl & "Group02", "Neznámá hodnota")
        GroupBox101.Text = GroupBox1.Text
        GroupBox201.Text = GroupBox1.Text
        GroupBox2.Text = Translate(LngAppl & "Group03", "Zadání")
        GroupBox102.Text = GroupBox2.Text
        GroupBox202.Text = GroupBox2.Text
        GroupBox3.Text = Translate(LngAppl & "Group04", "Výsledek")
        GroupBox103.Text = GroupBox3.Text
        GroupBox203.Text = GroupBox3.Text
    End Sub
#End Region

    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(27)

        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls

        NahrajList()

        'zadani: popis a textove pole; vysledky: popis, vysledek a jednotka
        For Each Vstup As InputBox In New InputBox() {InputBox1, InputBox2, InputBox3, InputBox4, InputBox101, InputBox102, _
        InputBox103, InputBox104, InputBox105, InputBox201, InputBox203}
            Vstup.Popis.Visible = True
            Vstup.TextBox.Visible = True
        Next
        InputBox202.Popis.Visible = True
        InputBox202.PopisVyber.Visible = True
        For Each Vystup As InputBox In New InputBox() {InputBox5, InputBox6, InputBox106, InputBox107, InputBox204}
            Vystup.Popis.Visible = True
            Vystup.Vysledek.Text = String.Empty
            Vystup.Vysledek.Visible = True
            Vystup.Jednotka.Visible = True
        Next

        Dim Tab As String = ReadSetting("Setting\Veliciny_Indukce", "TabPage")
        If Tab = "1" Then
            TabControl1.SelectTab(1)
        ElseIf Tab = "2" Then
            TabControl1.SelectTab(2)
        Else
            TabControl1.SelectTab(0)
        End If

        If ReadSetting("Setting\Veliciny_Indukce", "Action") = "2" Then RadioButton2.Checked = True Else RadioButton1.Checked = True
        If ReadSetting("Setting\Veliciny_Indukce", "Action2") = "2" Then RadioButton102.Checked = True Else RadioButton101.Checked = True
        If ReadSetting("Setting\Veliciny_Indukce", "Action3") = "2" Then RadioButton202.Checked = True Else RadioButton201.Checked = True

        ' The input groups are fitted to their fields and no longer stretch with the scrolling tab, as
        ' on Veliciny_UIR, so that RadioSet places the coil picture right beside them.
        GroupBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox2.Width = InputBox1.Left + InputBox1.Width + 10
        GroupBox102.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        GroupBox102.Width = InputBox101.Left + InputBox101.Width + 10

        RadioSet()
    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, _
    RadioButton2.CheckedChanged, RadioButton101.CheckedChanged, RadioButton102.CheckedChanged, RadioButton201.CheckedChanged, RadioButton202.CheckedChanged
        If CType(sender, RadioButton).Checked = True Then RadioChanged()
    End Sub

    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        SaveSetting("Setting\Veliciny_Indukce", "TabPage", e.TabPageIndex.ToString)
    End Sub

End Class
