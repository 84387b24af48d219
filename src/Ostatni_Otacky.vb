' Computes a motor's synchronous speed as 60 × frequency ÷ pole pairs from two inputs, and prints
' the inputs and the result. Validating handlers store error text in each input's ErrorProvider.
' Vypocet reads that text back and refuses to compute while any is set, then writes the formatted
' result into InputBox3. All three print entry points drive PrintDocument1: BeginPrint fixes
' margins and the two text columns, and PrintPage reads the current control values to draw a
' header, the data and a footer.
Imports System.Drawing.Printing
Public Class Ostatni_Otacky
    Private pageWidth As Integer
    Private pageHeight As Integer
    Private tLandscape As Boolean = True
    Private MaxColums As Integer
    Private X As Integer
    Private X0 As Integer
    Private X01 As Integer
    Private X02 As Integer
    Private X1 As Integer
    Private X11 As Integer
    Private X2 As Integer
    Private W0 As Integer
    Private W1 As Integer
    Private W2 As Integer
    ''' <summary>
    ''' Vertical drawing cursor for PrintPage, moved down after every printed line.
    ''' </summary>
    Private Y As Integer
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Underline Or FontStyle.Bold)
    Private itemFont As New Font("Arial", 10)
    Private Korekce As Byte = 10
    ''' <summary>
    ''' Reset to 0 in BeginPrint and incremented once per printed page.
    ''' </summary>
    Private itm As Integer

#Region "Kontrola vstupů"
    ''' <summary>
    ''' An empty string counts as valid, so a blank field carries no error; Vypocet then simply
    ''' skips the calculation. Non-numeric text makes the implicit string-to-number comparison
    ''' throw, and the Catch reports the same range message.
    ''' </summary>
    Private Function KontrolaInputbox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim e As String = Language & "/Global/"

        If RN.Length = 0 Then
            Return True
        Else
            Try
                ' With KHz selected the value is scaled to Hz before the range test, so 5 KHz
                ' becomes 5000 and passes, while 10 KHz becomes 10000 and fails the 9000 Hz limit.
                If InputBox1.JednotkaCombo.SelectedIndex = 1 Then RN = InputBox1.TextBox.Text * 1000

                'Kontrola rozmezí
                If RN < 1 Or RN > 9000 Then
                    StrError = Translate(e & "Info01", "Povolená hodnota (Min;Max") & ": 1 Hz; 9 KHz"
                    Return False
                End If
            Catch
                StrError = Translate(e & "Info01", "Povolená hodnota (Min;Max") & ": 1 Hz; 9 KHz"
                Return False
            End Try
            Return True
        End If
    End Function
    ''' <summary>
    ''' Cancel is never set; instead the error text is stored and focus is pulled back, and Vypocet
    ''' later blocks on that stored text.
    ''' </summary>
    Private Sub Inputbox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String
        If KontrolaInputbox1(InputBox1.TextBox.Text, StrError) = False Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' The 1 to 99 range also keeps zero out of the divisor used in Vypocet, because Vypocet
    ''' refuses to run while this error is set.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim e As String = Language & "/Global/"

        If RN.Length = 0 Then
            Return True
        Else
            Try
                'Kontrola rozmezí
                If RN < 1 Or RN > 99 Then
                    StrError = Translate(e & "Info01", "Povolená hodnota (Min;Max") & ": 1; 99"
                    Return False
                End If
            Catch
                StrError = Translate(e & "Info01", "Povolená hodnota (Min;Max") & ": 1; 99"
                Return False
            End Try
            Return True
        End If
    End Function
    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim StrError As String
        If KontrolaInputBox2(InputBox2.TextBox.Text, StrError) = False Then
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, StrError)
            InputBox2.TextBox.Focus()
        Else
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If
    End Sub
#End Region
#Region "Standartní Smazání, Výpočet, Tisk, Tisk do PDF"
    ''' <summary>
    ''' Clears both inputs and the result, then moves focus through Panel2 back to the first input.
    ''' </summary>
    Sub Smazat()
        InputBox1.Focus()
        InputBox1.TextBox.Text = String.Empty
        InputBox2.TextBox.Text = String.Empty
        InputBox3.Vysledek.Text = String.Empty
        Panel2.Focus()
        InputBox1.Focus()
    End Sub
    ''' <summary>
    ''' Runs only for TabPage1 and only when neither input has a pending validation error and both
    ''' are filled.
    ''' </summary>
    Sub Vypocet()
        Dim e As String = Language & "/Global/"
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            If InputBox1.ErrorProvider.GetError(InputBox1.TextBox) <> "" Or InputBox2.ErrorProvider.GetError(InputBox2.TextBox) <> "" Then
                MessageBox.Show(Translate(e & "Info02", "Oprav všechny chyby") & ".", Translate(e & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Then Exit Sub
            Try
                Dim F As Double
                ' Index 0 is Hz and index 1 is KHz, in the order Modul_Load adds them; any other
                ' index leaves F at 0.
                Select Case InputBox1.JednotkaCombo.SelectedIndex
                    Case 0 'Frekvence v Hz
                        F = InputBox1.TextBox.Text
                    Case 1 'Frekvence v KHz
                        F = InputBox1.TextBox.Text * 1000
                End Select

                ' Speed in revolutions per minute: for example 50 Hz with 2 pole pairs gives 60 ×
                ' 50 / 2 = 1500, formatted with the shared Desetiny pattern.
                Dim vysledek As Double = (60 * F) / InputBox2.TextBox.Text
                InputBox3.Vysledek.Text = Format(vysledek, Desetiny)
            Catch ex As Exception
                StandardChyba()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' A new preview dialog is built on every call and disposed in Finally, even when showing it
    ''' fails.
    ''' </summary>
    Public Sub TiskNahled()
        Dim printPreviewDialog1 As PrintPreviewDialog = New PrintPreviewDialog()
        Try
            printPreviewDialog1.UseAntiAlias = True
            printPreviewDialog1.Document = PrintDocument1
            printPreviewDialog1.WindowState = FormWindowState.Maximized
            printPreviewDialog1.ShowDialog()
        Catch
            StandardChyba()
        Finally
            printPreviewDialog1.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Prints straight away with the document's current settings, without showing a dialog.
    ''' </summary>
    Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub
    ''' <summary>
    ''' The print dialog may change the page settings, so the landscape flag is copied from them
    ''' only after the user confirms.
    ''' </summary>
    Public Sub TiskMenu()
        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim result As DialogResult = PrintDialog1.ShowDialog()
            If (result = DialogResult.OK) Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub
#End Region

#Region "Funkce Modulu"
    ''' <summary>
    ''' Sets translated captions, using the Czech text as fallback, then sizes the group boxes and
    ''' the panel from the input controls' positions. GroupBox3 ends up 5 px below GroupBox2, and
    ''' the panel ends 5 px below GroupBox3.
    ''' </summary>
    Private Sub NahrajList()
        Dim d As String = Language & "/Ostatni_Otacky/"
        Dim e As String = Language & "/Global/"
        TabPage1.Text = Translate(e & "Node050", "Synchronní otáčky elektromotorů")

        GroupBox2.Text = Translate(e & "Group03", "Zadání")
        GroupBox3.Text = Translate(e & "Group04", "Výsledek")

        InputBox1.Popis.Text = Translate(d & "Item01", "Frekvence napájecího napětí")
        InputBox2.Popis.Text = Translate(d & "Item02", "Počet pólových dvojic")
        InputBox3.Popis.Text = Translate(d & "Item03", "Otáčky elektromotoru")

        GroupBox2.Height = InputBox2.Top + InputBox2.Height + 10
        GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
        GroupBox3.Height = InputBox3.Top + InputBox3.Height + 10

        Panel2.Width = InputBox1.Left + InputBox1.Width + 30
        Panel2.Height = GroupBox3.Top + GroupBox3.Height + 5

    End Sub
    ''' <summary>
    ''' Takes icon 54 and the calculate and close buttons from the MDI parent, so Enter and Escape
    ''' on this form fire those buttons.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = My.Forms.MDIEasyElectro.ModulIcon.Images(54)
        AcceptButton = My.Forms.MDIEasyElectro.cmdCal
        CancelButton = My.Forms.MDIEasyElectro.cmdCls

        NahrajList()

        ' The combo order here defines the unit indexes that KontrolaInputbox1 and Vypocet test.
        With InputBox1
            .Popis.Visible = True
            .TextBox.Visible = True
            .Jednotka.Visible = False
            .JednotkaCombo.Visible = True
            .JednotkaCombo.Items.Add("Hz")
            .JednotkaCombo.Items.Add("KHz")
            .JednotkaCombo.SelectedIndex = 0
        End With

        With InputBox2
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = False
        End With

        ' The result field shows a read-only label instead of a text box, followed by a fixed unit
        ' caption.
        With InputBox3
            .Popis.Visible = True
            .TextBox.Visible = False
            .Vysledek.Text = String.Empty
            .Vysledek.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "l/min"
        End With

    End Sub
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303:Do not pass literals as localized parameters", MessageId:="System.Windows.Forms.MessageBox.Show(System.String)")> _
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303:Do not pass literals as localized parameters", MessageId:="System.Windows.Forms.MessageBox.Show(System.String,System.String,System.Windows.Forms.MessageBoxButtons,System.Windows.Forms.MessageBoxIcon)")> _
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        'Nastavení tiskového dokumentu
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        With PrintDocument1.DefaultPageSettings
            .Margins.Left = tLeft
            .Margins.Top = tTop
            .Margins.Right = tRight
            .Margins.Bottom = tbottom

            pageWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            pageHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            X1 = .Margins.Left
            X2 = X1 + 30
        End With

        ' PaperSize is given in portrait orientation, so in landscape the paper's height and width
        ' are swapped before the margins are subtracted.
        If PrintDocument1.DefaultPageSettings.Landscape = True Then
            With PrintDocument1.DefaultPageSettings
                pageWidth = .PaperSize.Height - .Margins.Left - .Margins.Right
                pageHeight = .PaperSize.Width - .Margins.Top - .Margins.Bottom

                X1 = .Margins.Left
                X2 = X1 + 30
            End With
        End If
        itm = 0
    End Sub
    ''' <summary>
    ''' Incremented on every printed page and not reset by BeginPrint.
    ''' </summary>
    Private g As Integer
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim d As String = Language & "/Prev_CKKeramika/"
        Dim tbounds As Rectangle = e.MarginBounds 'Ohraničení použitelného prostoru

#Region "Společné vytvoření záhlaví"
        g += 1
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        ' The title is drawn right of the module icon and vertically centred on the icon's height.
        e.Graphics.DrawString(Label1.Text, tableFont, Brushes.Black, CType(tbounds.Left + ModulIcon.Width + 5, Single), CType(tbounds.Top + ModulIcon.Height / 2 - tableFont.Height / 2, Single))
        Dim rect As New Rectangle(tbounds.Left, tbounds.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, rect)

        Dim pen As New Pen(Color.Black, 3)
        ' A 3-px rule is drawn 5 units below the icon across the full margin width; content starts
        ' 30 units below the icon.
        e.Graphics.DrawLine(pen, tbounds.Left, tbounds.Top + ModulIcon.Height + 5, tbounds.Width + tbounds.Left, tbounds.Top + ModulIcon.Height + 5)
        pen.Dispose()

        Y = tbounds.Top + ModulIcon.Height + 30
#End Region
#Region "Kompilace datového obsahu"
        ' Section captions go at X1 and value lines at X2. Each value line shows the label, the
        ' current text and the unit, with an extra gap before the result section.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, CType(X1, Single), CType(Y, Single))
            Y = Y + (itemFont.Height + 10)
            e.Graphics.DrawString(InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.JednotkaCombo.Text, itemFont, Brushes.Black, CType(X2, Single), CType(Y, Single))
            Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text, itemFont, Brushes.Black, CType(X2, Single), CType(Y, Single))
            Y = Y + (itemFont.Height + 20)

            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, CType(X1, Single), CType(Y, Single))
            Y = Y + (itemFont.Height + 10)
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.Vysledek.Text & " " & InputBox3.Jednotka.Text, itemFont, Brushes.Black, CType(X2, Single), CType(Y, Single))

        End If
#End Region
#Region "Společné zakončení"
        pen = New Pen(Color.Black, 1)
        e.Graphics.DrawLine(pen, tbounds.Left, tbounds.Top + tbounds.Height - 28, tbounds.Width + tbounds.Left, tbounds.Top + tbounds.Height - 28)
        pen.Dispose()

        Dim StringSize As SizeF = e.Graphics.MeasureString(AppProductName & " " & AppVerze, itemFont, tbounds.Width) 'Spodní listovací řádek
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, Brushes.Black, CType(tbounds.Left, Single), tbounds.Top + tbounds.Height - 22)

        StringSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, tbounds.Width) 'Spodní listovací řádek
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, Brushes.Black, CType(tbounds.Width + tbounds.Left - StringSize.Width, Single), tbounds.Top + tbounds.Height - 22)
#End Region
        itm += 1
        ' The form always fits on one page, so printing stops after the first page.
        e.HasMorePages = False
    End Sub
#End Region
End Class
