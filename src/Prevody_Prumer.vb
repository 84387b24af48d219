' Converts a conductor's diameter in mm to its cross-section in mm², or the reverse, and prints
' the input and result. The radio buttons pick the direction, and the choice is saved to a setting
' that Modul_Load restores. The Validating handler leaves an error text on InputBox1 that Vypocet
' checks before it calculates. BeginPrint fixes the margins and text columns for a print job, and
' PrintPage then draws one page with a header, the values and a footer.
Imports System.Drawing.Printing

Public Class Prevody_Prumer
#Region "Deklarace"
    Private pageWidth As Integer
    Private pageHeight As Integer
    ''' <summary>
    ''' Takes the orientation chosen in the print dialog.
    ''' </summary>
    Private tLandscape As Boolean = True
    Private MaxColums As Integer
    ''' <summary>
    ''' X1 is the left margin and X2 the indented value column 30 units to its right, both set in
    ''' BeginPrint; Y is the running vertical position in PrintPage.
    ''' </summary>
    Private X, X0, X01, X02, X1, X11, X2, W0, W1, W2, Y As Integer
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Private itemFont As New Font("Arial", 10)
    Private Korekce As Byte = 10
    Private itm As Integer
    Private q As Integer
#End Region

#Region "Kontrola"
    ''' <summary>
    ''' Returns True for empty text, so an empty box shows no error. With RadioButton1 unchecked the
    ''' input is a diameter and must lie in (0, 35] mm; with it checked the input is an area in (0,
    ''' 999] mm². Text that CDbl cannot convert throws, and the Catch gives the same range message.
    ''' StrError is written only when the check fails.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim ModulNazev As String = Language & "/Global/"
        If RN.Length = 0 Then
            KontrolaInputBox1 = True
        Else
            If RadioButton1.Checked = False Then
                Try
                    ' Or evaluates both sides, so CDbl runs twice. "0" and "36" fail, "35" passes.
                    If CDbl(RN) <= 0 Or CDbl(RN) > 35 Then
                        StrError = Translate(ModulNazev & "Info01", "Povolená hodnota (Min;Max)") & ": >0 mm; " & "35 mm"
                        Return False
                    End If
                Catch
                    StrError = Translate(ModulNazev & "Info01", "Povolená hodnota (Min;Max)") & ": >0 mm; " & "35 mm"
                    Return False
                End Try
            Else
                Try
                    If CDbl(RN) <= 0 Or CDbl(RN) > 999 Then
                        StrError = Translate(ModulNazev & "Info01", "Povolená hodnota (Min;Max") & ": >0 mm²; " & "999 mm²"
                        Return False
                    End If
                Catch
                    StrError = Translate(ModulNazev & "Info01", "Povolená hodnota (Min;Max") & ": >0 mm²; " & "999 mm²"
                    Return False
                End Try
            End If
            KontrolaInputBox1 = True
        End If
    End Function

    ''' <summary>
    ''' The error stored here stays on the TextBox until a later validation passes, and Vypocet
    ''' refuses to calculate while it is set.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim strError As String
        If KontrolaInputBox1(InputBox1.TextBox.Text, strError) = False Then
            Me.InputBox1.ErrorProvider.SetError(Me.InputBox1.TextBox, strError)
            Me.InputBox1.TextBox.Focus()
        Else
            Me.InputBox1.ErrorProvider.SetError(Me.InputBox1.TextBox, Nothing)
        End If
    End Sub
#End Region

#Region "Tlacitka CMD"
    ''' <summary>
    ''' Moving focus to Panel2 and back makes InputBox1 lose focus, so its Validating runs on the
    ''' now-empty text and clears any stored error.
    ''' </summary>
    Public Sub Smazat()
        InputBox1.Focus()
        InputBox1.TextBox.Text = String.Empty
        InputBox2.Vysledek.Text = String.Empty
        Panel2.Focus()
        InputBox1.Focus()
    End Sub

    ''' <summary>
    ''' Empty input returns silently, while an input with a pending validation error shows a message
    ''' instead of a result.
    ''' </summary>
    Public Sub Vypocet()
        Dim ModulNazev As String = Language & "/Global/"
        Dim Prumer As Double
        If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> String.Empty Then
            MessageBox.Show(Translate(ModulNazev & "Info02", "Oprav všechny chyby") & ".", Translate(ModulNazev & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf InputBox1.TextBox.Text = String.Empty Then
            Exit Sub
        End If
        Try
            If RadioButton1.Checked = False Then
                ' The text is converted to Double by the language's implicit conversion. Diameter
                ' to area is π·d²/4: for d = 2 mm, π·4/4 ≈ 3.1416 mm².
                Prumer = PI * InputBox1.TextBox.Text ^ 2 / 4
                InputBox2.Vysledek.Text = Format(Prumer, Desetiny)
            Else
                ' Area to diameter is √(4A/π): for A = 2.5 mm², √(10/π) ≈ 1.784 mm.
                Prumer = Math.Sqrt(4 * InputBox1.TextBox.Text / PI)
                InputBox2.Vysledek.Text = Format(Prumer, Desetiny)
            End If
        Catch Ex As Exception
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Shows a maximized preview of PrintDocument1, and the dialog is disposed in Finally even when
    ''' showing it fails.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PPD As New PrintPreviewDialog
        Try
            PPD.UseAntiAlias = True
            PPD.Document = Me.PrintDocument1
            PPD.WindowState = FormWindowState.Maximized
            PPD.ShowDialog()
        Catch
            StandardChyba()
        Finally
            PPD.Dispose()
        End Try
    End Sub

    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Prints only when the user confirms the dialog.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            Me.PrintDialog1.ShowHelp = True
            Me.PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If result = DialogResult.OK Then
                Me.tLandscape = Me.PrintDocument1.DefaultPageSettings.Landscape
                Me.PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub

#End Region

#Region "Nadpisy"
    ''' <summary>
    ''' Fills the captions from the translation tables, then stacks the three group boxes top to
    ''' bottom with 5-unit gaps. Each box is sized to its last control plus 10, and Panel2 is sized
    ''' to enclose them. Each Top uses the Height set just before it, so the order of these lines
    ''' matters.
    ''' </summary>
    Private Sub NahrajList()
        Dim ModulNazev As String = Language & "/Prev_Prumer/"
        Dim ModulNazevDef As String = Language & "/Global/"
        TabPage1.Text = Translate(ModulNazevDef & "Node015", "Průměr, průřez vodiče")

        RadioButton1.Text = Translate(ModulNazev & "Radio01", "Průměr vodiče")
        RadioButton2.Text = Translate(ModulNazev & "Radio02", "Průřez vodiče")
        GroupBox1.Text = Translate(ModulNazevDef & "Group02", "Neznámá hodnota")
        GroupBox2.Text = Translate(ModulNazevDef & "Group03", "Zadání")
        GroupBox3.Text = Translate(ModulNazevDef & "Group04", "Výsledek")

        GroupBox1.Height = RadioButton2.Top + RadioButton2.Height + 10
        GroupBox2.Top = GroupBox1.Top + GroupBox1.Height + 5
        GroupBox2.Height = InputBox1.Top + InputBox1.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox2.Top + InputBox2.Height + 10

        Panel2.Width = InputBox1.Left + InputBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' The labels and units are set here directly from the saved "Action" value. "1" means area in
    ''' and diameter out, and any other value, including none saved, means diameter in and area out.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images(15)

        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls
        NahrajList()

        If ReadSetting("Setting\Prevody_Prumer", "Action") = "1" Then
            RadioButton1.Checked = True
            InputBox1.Popis.Text = RadioButton2.Text
            InputBox1.Jednotka.Text = "mm²"
            InputBox2.Popis.Text = RadioButton1.Text
            InputBox2.Vysledek.Text = String.Empty
            InputBox2.Jednotka.Text = "mm"
        Else
            RadioButton2.Checked = True
            InputBox1.Popis.Text = RadioButton1.Text
            InputBox1.Jednotka.Text = "mm"
            InputBox2.Popis.Text = RadioButton2.Text
            InputBox2.Vysledek.Text = String.Empty
            InputBox2.Jednotka.Text = "mm²"
        End If
    End Sub
#End Region

#Region "PrintDocument"

    ''' <summary>
    ''' Sets the margins from tLeft, tTop, tRight and tbottom, then works out the printable size as
    ''' paper size minus margins. In landscape the paper's width and height are swapped before the
    ''' subtraction.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text
        Dim pagesetup As Printing.PageSettings = PrintDocument1.DefaultPageSettings
        pagesetup.Margins.Left = tLeft
        pagesetup.Margins.Top = tTop
        pagesetup.Margins.Right = tRight
        pagesetup.Margins.Bottom = tbottom
        pageWidth = pagesetup.PaperSize.Width - pagesetup.Margins.Left - pagesetup.Margins.Right
        pageHeight = pagesetup.PaperSize.Height - pagesetup.Margins.Top - pagesetup.Margins.Bottom
        X1 = pagesetup.Margins.Left
        X2 = X1 + 30
        ' This clears only the local variable. The margins were set on the object that
        ' DefaultPageSettings still holds.
        pagesetup = Nothing

        If PrintDocument1.DefaultPageSettings.Landscape = True Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom
                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If
        ' Resets the page counter at the start of every print job.
        itm = 0
    End Sub

    ''' <summary>
    ''' The header and footer are placed from e.MarginBounds, and the body from X1, X2 and Y. The
    ''' title is centred on the icon: with an icon 32 high and a font 14 high it starts at Top + 16
    ''' − 7 = Top + 9.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        With e.MarginBounds
            q += 1
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            e.Graphics.DrawString(Label1.Text, Me.tableFont, Brushes.Black, .Left + ModulIcon.Width + 5, .Top + ModulIcon.Height / 2 - tableFont.Height / 2)
            Dim r1 As New Rectangle(.Left, .Top, ModulIcon.Width, ModulIcon.Height)
            e.Graphics.DrawImage(ModulIcon.Image, r1)
            Dim pb As New Pen(Drawing.Color.Black, 3)
            e.Graphics.DrawLine(pb, .Left, .Top + ModulIcon.Height + 5, .Width + .Left, .Top + ModulIcon.Height + 5)
            ' The body starts 25 units below the thick rule.
            Y = .Top + ModulIcon.Height + 30
            '----------------------TAB1-----------------------
            If TabControl1.SelectedTab.Name = "TabPage1" Then
                e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
                Y += itemFont.Height + 20
                e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
                Y += itemFont.Height + 10
                e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.Vysledek.Text & " " & InputBox2.Jednotka.Text, itemFont, Brushes.Black, X2, Y)
            End If
            '-------------------------------------------------
            pb.Dispose()
            pb = New Pen(Drawing.Color.Black, 1)
            ' The thin footer rule sits 28 units above the bottom margin, and the footer text 22
            ' units above it.
            e.Graphics.DrawLine(pb, .Left, .Top + .Height - 28, .Width + .Left, .Top + .Height - 28)
            pb.Dispose()
            Dim sz As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, Me.itemFont, .Width)
            e.Graphics.DrawString(AppProductName & " " & AppVerze, Me.itemFont, Brushes.Black, .Left, .Top + .Height - 22)
            sz = e.Graphics.MeasureString(My.Application.Info.Copyright, Me.itemFont, .Width)
            e.Graphics.DrawString(My.Application.Info.Copyright, Me.itemFont, Brushes.Black, .Width + .Left - sz.Width, .Top + .Height - 22)
        End With
        itm += 1
        ' The output always fits one page.
        e.HasMorePages = False
    End Sub

#End Region

#Region "Ovladani Desktop"
    ''' <summary>
    ''' RadioButton1 raises CheckedChanged both when it is checked and when it is unchecked, so this
    ''' one handler covers both directions. It swaps the labels and units, saves "1" or "2" for
    ''' Modul_Load, and clears the old input and result, which are in the other unit.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            InputBox1.Popis.Text = RadioButton2.Text
            InputBox1.Jednotka.Text = "mm²"
            InputBox2.Popis.Text = RadioButton1.Text
            InputBox2.Jednotka.Text = "mm"
            SaveSetting("Setting\Prevody_Prumer", "Action", "1")
        Else
            InputBox1.Popis.Text = RadioButton1.Text
            InputBox1.Jednotka.Text = "mm"
            InputBox2.Popis.Text = RadioButton2.Text
            InputBox2.Jednotka.Text = "mm²"
            SaveSetting("Setting\Prevody_Prumer", "Action", "2")
        End If
        Smazat()
    End Sub
#End Region

End Class
