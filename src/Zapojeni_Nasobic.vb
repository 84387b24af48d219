''' <summary>
''' Implements a form that calculates an AC voltage multiplier from an input voltage, an output
''' current in mA and a stage count chosen from 2 to 9, and prints the result. The two Validating
''' handlers set error marks on the text inputs, and Vypocet refuses to calculate while any mark is
''' set, then writes four results into the output boxes. Printing runs through PrintDocument1:
''' BeginPrint sets the margins and the X1/X2 columns, then PrintPage draws one page using those
''' columns and the current text of every box. Modul_Load must run NahrajList and fill the stage
''' list before Vypocet or printing can use the selected stage count.
''' </summary>
Public Class Zapojeni_Nasobic
#Region "Global variable"
    ''' <summary>
    ''' Printable area in hundredths of an inch, recomputed by PrintDocument1_BeginPrint for each
    ''' print job, with width and height swapped in landscape.
    ''' </summary>
    Private pageWidth, pageHeight As Integer
    ''' <summary>
    ''' Updated from the page settings after the print dialog in TiskMenu returns OK.
    ''' </summary>
    Private tLandscape As Boolean = True

    Dim MaxColums As Integer
    ''' <summary>
    ''' X1 is the left margin, where section headings are drawn; X2 sits 30 units further right and
    ''' indents the item lines and the picture. Both are set in BeginPrint before PrintPage reads
    ''' them.
    ''' </summary>
    Dim X, X0, X01, X02, X1, X11, X2, W0, W1, W2 As Integer
    Dim Y As Integer
    ''' <summary>
    ''' Title font for the printed page; its size comes from the shared VeliskostFontNadpis value.
    ''' </summary>
    Dim tableFont As Font = New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As Font = New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As Font = New Font("Arial", 10)
    Private Korekce As Byte = 10
    ''' <summary>
    ''' Reset to 0 in BeginPrint and increased once per printed page.
    ''' </summary>
    Dim itm As Integer '--> záznamní proměné !!!!!!!!!
    ''' <summary>
    ''' Increased on every PrintPage call and never reset here, so it keeps counting across print
    ''' jobs.
    ''' </summary>
    Private az As Integer '--> záznamní proměné !!!!!!!!!

#End Region

    ''' <summary>
    ''' Returns True for an empty string so that an empty box shows no error, and Vypocet then skips
    ''' the calculation instead. Non-numeric text makes CDbl throw; the Catch turns that into the
    ''' same range message. For example, "1000" and "abc" both fail, while "230" passes.
    ''' </summary>
    Private Function KontrolaInputBox1(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim LName As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try
            ' Or evaluates both sides, so CDbl runs twice; any value from 1 to 999 inclusive
            ' passes.
            If CDbl(RN) < 1 Or CDbl(RN) > 999 Then
                StrError = Translate(LName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
                Return False
            Else
                Return True
            End If
        Catch
            StrError = Translate(LName & "Info01", "Povolená hodnota (Min;Max)") & ": 1 V; 999 V"
            Return False
        End Try
    End Function

    ''' <summary>
    ''' On failure the error text stays on the box and focus returns to it. Vypocet reads this error
    ''' text before it calculates.
    ''' </summary>
    Private Sub InputBox1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox1.Validating
        Dim StrError As String
        If Not KontrolaInputBox1(InputBox1.TextBox.Text, StrError) Then
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, StrError)
            InputBox1.TextBox.Focus()
        Else
            InputBox1.ErrorProvider.SetError(InputBox1.TextBox, Nothing)
        End If
    End Sub

#Region "Ošetření vstupních dat"

    ''' <summary>
    ''' Uses the same pattern as KontrolaInputBox1, but the accepted range for the current is 1 to 9
    ''' mA inclusive.
    ''' </summary>
    Private Function KontrolaInputBox2(ByVal RN As String, ByRef StrError As String) As Boolean
        Dim LName As String = Language & "/Global/"
        If RN.Length = 0 Then Return True

        Try

            If CDbl(RN) < 1 Or CDbl(RN) > 9 Then
                StrError = Translate(LName & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 9 mA"
                Return False
            Else
                Return True
            End If
        Catch
            StrError = Translate(LName & "Info01", "Povolená hodnota (Min;Max") & ": 1 mA; 9 mA"
            Return False
        End Try
    End Function

    Private Sub InputBox2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles InputBox2.Validating
        Dim StrError As String
        If Not KontrolaInputBox2(InputBox2.TextBox.Text, StrError) Then
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, StrError)
            InputBox2.TextBox.Focus()
        Else
            InputBox2.ErrorProvider.SetError(InputBox2.TextBox, Nothing)
        End If
    End Sub

#End Region

#Region "Výpočet,Tisk"
    ''' <summary>
    ''' Clears both inputs and all four results. Focus moves to Panel2 and then back to InputBox1,
    ''' so InputBox1 loses focus while its text is empty, and its Validating handler clears any
    ''' leftover error mark.
    ''' </summary>
    Public Sub Smazat()
        InputBox1.Focus()
        InputBox1.TextBox.Text = String.Empty
        InputBox2.TextBox.Text = String.Empty
        InputBox4.Vysledek.Text = String.Empty
            InputBox5.Vysledek.Text = String.Empty
        InputBox6.Vysledek.Text = String.Empty
        InputBox7.Vysledek.Text = String.Empty
        Panel2.Focus()
        InputBox1.Focus()
    End Sub

    ''' <summary>
    ''' Runs only while TabPage1 is selected, and only when neither input has an error mark and both
    ''' inputs are filled; otherwise it returns without a message, except for the error-mark case.
    ''' </summary>
    Public Sub Vypocet()
        Dim LName As String = Language & "/Global/"
        Dim LPName As String = Language & "/Zapojeni_Nasobic/"
        If Not TabControl1.SelectedTab.Name = "TabPage1" Then Exit Sub
        If Not (InputBox1.ErrorProvider.GetError(InputBox1.TextBox) = "") Or Not (InputBox2.ErrorProvider.GetError(InputBox2.TextBox) = "") Then
            MessageBox.Show(Translate(LName & "Info02", "Oprav všechny chyby") & ".", Translate(LName & "Err", "Chyba"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If InputBox1.TextBox.Text = String.Empty Or InputBox2.TextBox.Text = String.Empty Then Exit Sub
        ' V has four elements (indices 0 to 3): output voltage, capacitance, voltage on C1, and
        ' voltage on the remaining capacitors.
        Dim V(3) As Double
        Dim i, a As Byte
        Dim d As String
        Try
            ' With N the selected stage count: for example, N = 2 and 100 V give V(0) = 2*100/0.85
            ' ≈ 235.29.
            V(0) = CDbl(InputBox3.PopisVyber.SelectedItem) * CDbl(InputBox1.TextBox.Text) / 0.85
            ' For example, N = 2, 5 mA and V(0) = 235.29 give 5*2*2*4*0.001/50*235.29 ≈ 0.376
            ' before the unit conversion.
            V(1) = CDbl(InputBox2.TextBox.Text) * 2 * CDbl(InputBox3.PopisVyber.SelectedItem) * (CDbl(InputBox3.PopisVyber.SelectedItem) + 2) * 0.001 / 50 * V(0) 'pF
            ' V(2) = V(0)/N and V(3) = 2*V(0)/N, so for N = 2 this gives 117.65 and 235.29, and
            ' V(3) is always twice V(2).
            V(2) = V(0) / CDbl(InputBox3.PopisVyber.SelectedItem)
            V(3) = 2 * V(0) / CDbl(InputBox3.PopisVyber.SelectedItem)

            InputBox4.Vysledek.Text = Format(V(0), Desetiny)

            ' PrevJednotek receives the capacitance together with d, i and a. After the call, d
            ' selects the unit label below.
            i = 0
            a = 4
            d = "u"
            PrevJednotek(V(1), d, i, a)

            InputBox5.Vysledek.Text = Format(V(1), Desetiny)
            ' A d value of 0 to 3 maps to pF, nF, μF and mF; any other value falls through to F.
            If d = 0 Then
                InputBox5.Jednotka.Text = "pF"
            ElseIf d = 1 Then
                InputBox5.Jednotka.Text = "nF"
            ElseIf d = 2 Then
                InputBox5.Jednotka.Text = "μF"
            ElseIf d = 3 Then
                InputBox5.Jednotka.Text = "mF"
            Else
                InputBox5.Jednotka.Text = "F"
            End If

            InputBox6.Vysledek.Text = Format(V(2), Desetiny)
            InputBox7.Vysledek.Text = Format(V(3), Desetiny)

        Catch ex As Exception
            ' Any conversion or arithmetic exception in the calculation is reported through the
            ' shared StandardChyba routine, and result boxes already written keep their new text.
            StandardChyba()
        End Try

    End Sub


    ''' <summary>
    ''' The preview renders the page by raising PrintDocument1's BeginPrint and PrintPage events, so
    ''' it shows the same layout as Tisk.
    ''' </summary>
    Public Sub TiskNahled()
        Dim PreviewDlg As New PrintPreviewDialog()
        Try
            PreviewDlg.UseAntiAlias = True ' Text will not look jagged when shown as large size text. 
            PreviewDlg.Document = PrintDocument1
            PreviewDlg.WindowState = FormWindowState.Maximized

            ' Nothing is printed here since all the printing is 
            ' done in the PrintPreviewDialog control.         
            PreviewDlg.ShowDialog()
        Catch
            StandardChyba()
        Finally
            ' Destroying the dialog once it has been shown is the  
            ' responsibility of the programmer.              
            PreviewDlg.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints straight to the default settings without a dialog.
    ''' </summary>
    Public Sub Tisk()
        Try
            PrintDocument1.Print()
        Catch
            StandardChyba()
        End Try
    End Sub

    ''' <summary>
    ''' Prints only when the dialog returns OK, after it records the landscape choice the user made.
    ''' </summary>
    Public Sub TiskMenu()

        Try
            PrintDialog1.ShowHelp = True
            PrintDialog1.Document = PrintDocument1
            Dim dr As System.Windows.Forms.DialogResult = PrintDialog1.ShowDialog()
            If dr = System.Windows.Forms.DialogResult.OK Then
                tLandscape = PrintDocument1.DefaultPageSettings.Landscape
                PrintDocument1.Print()
            End If
        Catch
            StandardChyba()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Fills every caption through Translate, which falls back to the Czech text, and then sizes
    ''' the layout top-down. Each step uses the size set just before it: GroupBox2 height, then
    ''' GroupBox3 position and height, then PictureBox1 location, then the Panel2 size.
    ''' </summary>
    Private Sub NahrajList()
#Region "Jazyk"
        Dim LPName As String = Language & "/Zapojeni_Nasobic/"
        Dim LName As String = Language & "/Global/"
        ' Some captions come from the Zapojeni_Delice section of the language data.
        Dim LPName2 As String = Language & "/Zapojeni_Delice/"
#End Region

        TabPage1.Text = Translate(LName & "Node041", "Násobič střídavého napětí")
        GroupBox2.Text = Translate(LName & "Group03", "Zadání")
        GroupBox3.Text = Translate(LName & "Group04", "Výsledek")
            InputBox1.Popis.Text = Translate(LPName2 & "Radio01", "Vstupní napětí") & " [ U ]"
            InputBox2.Popis.Text = Translate(LPName2 & "Radio105", "Výstupní proud")
            InputBox3.Popis.Text = Translate(LPName & "Item03", "Počet stupňů násobiče")

            InputBox4.Popis.Text = Translate(LPName2 & "Radio02", "Výstupní napětí")
            InputBox4.Vysledek.Text = String.Empty
        InputBox5.Popis.Text = Translate(LPName & "Item05", "Kapacita kondenzátorů")
        InputBox5.Vysledek.Text = String.Empty

        InputBox6.Popis.Text = Translate(LPName & "Item06", "Maximální napětí na kondenzátoru") & " C1"
            InputBox6.Vysledek.Text = String.Empty

        InputBox7.Popis.Text = Translate(LPName & "Item07", "Maximální napětí na kondenzátorech")
            InputBox7.Vysledek.Text = String.Empty

            GroupBox2.Height = InputBox3.Top + InputBox3.Height + 10
            GroupBox3.Top = GroupBox2.Top + GroupBox2.Height + 5
            GroupBox3.Height = InputBox7.Top + InputBox7.Height + 10
            PictureBox1.Location = New System.Drawing.Point(GroupBox3.Left, GroupBox3.Top + GroupBox3.Height + 5)

            Panel2.Width = InputBox1.Left + InputBox1.Width + 30
            Panel2.Height = PictureBox1.Top + PictureBox1.Height + 5
    End Sub

    ''' <summary>
    ''' Calls NahrajList first and then configures the boxes. InputBox1 and InputBox2 are text
    ''' inputs, InputBox3 is a drop-down, and InputBox4 to InputBox7 are result boxes.
    ''' </summary>
    Private Sub Modul_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModulIcon.Image = MDIEasyElectro.ModulIcon.Images.Item(42)
        Me.AcceptButton = MDIEasyElectro.cmdCal
        Me.CancelButton = MDIEasyElectro.cmdCls  'priradi cmdCancel jako Zrusit
        NahrajList()

        With InputBox1
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "V"
        End With

        With InputBox2
            .Popis.Visible = True
            .TextBox.Visible = True
            .JednotkaCombo.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "mA"
        End With

        With InputBox3
            .Popis.Visible = True
            .TextBox.Visible = False
            .PopisVyber.Visible = True
            ' Stage counts 2 to 9 are added as strings, and Vypocet converts the selected item
            ' with CDbl.
            .PopisVyber.Items.Add("2")
            .PopisVyber.Items.Add("3")
            .PopisVyber.Items.Add("4")
            .PopisVyber.Items.Add("5")
            .PopisVyber.Items.Add("6")
            .PopisVyber.Items.Add("7")
            .PopisVyber.Items.Add("8")
            .PopisVyber.Items.Add("9")
            ' Preselecting the first item means SelectedItem is never empty when Vypocet reads it.
            .PopisVyber.SelectedIndex = 0
            .Jednotka.Visible = False
        End With

        With InputBox4
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
            .Jednotka.Text = "V"
        End With

        With InputBox5
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
            ' Initial unit label only; Vypocet overwrites it after each calculation.
            .Jednotka.Text = "pF"
        End With

        With InputBox6
            .Popis.Visible = True
            .Vysledek.Visible = True
            .Jednotka.Visible = True
            .Jednotka.Text = "V"
        End With

        With InputBox7
            .Popis.Visible = True
            .Vysledek.Visible = True
            .TextBox.Visible = False
            .Jednotka.Visible = True
            .Jednotka.Text = "V"
        End With

    End Sub

#Region "Nastaveni sloupcu"

    ''' <summary>
    ''' Runs once at the start of each print job. It copies the shared tLeft, tTop, tRight and
    ''' tbottom values into the default margins before computing the printable area from them.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        PrintDocument1.DocumentName = AppProductName & " - " & Label1.Text

        Dim m As Printing.Margins = PrintDocument1.DefaultPageSettings.Margins
        m.Left = tLeft : m.Top = tTop : m.Right = tRight : m.Bottom = tbottom

        pageWidth = PrintDocument1.DefaultPageSettings.PaperSize.Width - _
            PrintDocument1.DefaultPageSettings.Margins.Left - _
            PrintDocument1.DefaultPageSettings.Margins.Right
        pageHeight = PrintDocument1.DefaultPageSettings.PaperSize.Height - _
            PrintDocument1.DefaultPageSettings.Margins.Top - _
            PrintDocument1.DefaultPageSettings.Margins.Bottom

        X1 = PrintDocument1.DefaultPageSettings.Margins.Left
        X2 = X1 + 30
        ' In landscape the paper height becomes the usable width; X1 and X2 are set the same way
        ' in both orientations.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            pageWidth = PrintDocument1.DefaultPageSettings.PaperSize.Height - _
                PrintDocument1.DefaultPageSettings.Margins.Left - _
                PrintDocument1.DefaultPageSettings.Margins.Right
            pageHeight = PrintDocument1.DefaultPageSettings.PaperSize.Width - _
                PrintDocument1.DefaultPageSettings.Margins.Top - _
                PrintDocument1.DefaultPageSettings.Margins.Bottom

            X1 = PrintDocument1.DefaultPageSettings.Margins.Left
            X2 = X1 + 30
        End If

        itm = 0 ' ----- begin print
    End Sub
#End Region
#Region "Obsah"
    ''' <summary>
    ''' Draws a single page: the title beside the module icon, a thick rule under it, the TabPage1
    ''' inputs and results, and a footer. Y advances after each line by the item font height plus
    ''' the listed gaps.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim Lname As String = Language & "/Global/"
        Dim headerRect As Rectangle = e.MarginBounds
        Dim rect As Rectangle
        az = az + 1
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' The title is vertically centred on the icon: its top is the icon midpoint minus half the
        ' font height.
        e.Graphics.DrawString(Translate(LName & "Node041", "Násobič střídavého napětí"), tableFont, System.Drawing.Brushes.Black, _
            headerRect.Left + ModulIcon.Width + 5, headerRect.Top + (ModulIcon.Height / 2) - (tableFont.Height / 2))
        rect = New Rectangle(headerRect.Left, headerRect.Top, ModulIcon.Width, ModulIcon.Height)
        e.Graphics.DrawImage(ModulIcon.Image, rect)

        Dim pn As New Pen(Drawing.Color.Black, 3)  '--> create a new pen   
        e.Graphics.DrawLine(pn, headerRect.Left, headerRect.Top + ModulIcon.Height + 5, headerRect.Width + headerRect.Left, headerRect.Top + ModulIcon.Height + 5)


        Y = headerRect.Top + ModulIcon.Height + 30
        '----------------------------- jednotlivé záložky
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            e.Graphics.DrawString(GroupBox2.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + (itemFont.Height + 10)
            rect = New Rectangle(X2, Y, PictureBox1.Width, PictureBox1.Height)
            e.Graphics.DrawImage(PictureBox1.Image, rect)
            Y = Y + PictureBox1.Height + 15
            e.Graphics.DrawString((InputBox1.Popis.Text & ":   " & InputBox1.TextBox.Text & " " & InputBox1.Jednotka.Text), itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
            e.Graphics.DrawString((InputBox2.Popis.Text & ":   " & InputBox2.TextBox.Text & " " & InputBox2.Jednotka.Text), itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
            e.Graphics.DrawString(InputBox3.Popis.Text & ":   " & InputBox3.PopisVyber.SelectedItem, itemFont, Brushes.Black, X2, Y)

            Y = Y + itemFont.Height + 20
            e.Graphics.DrawString(GroupBox3.Text, headerFont, Brushes.Black, X1, Y)
            Y = Y + (itemFont.Height + 10)
            e.Graphics.DrawString((InputBox4.Popis.Text & ":   " & InputBox4.Vysledek.Text & " " & InputBox4.Jednotka.Text), itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
            e.Graphics.DrawString((InputBox5.Popis.Text & ":   " & InputBox5.Vysledek.Text & " " & InputBox5.Jednotka.Text), itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
            e.Graphics.DrawString((InputBox6.Popis.Text & ":   " & InputBox6.Vysledek.Text & " " & InputBox6.Jednotka.Text), itemFont, Brushes.Black, X2, Y)
                Y = Y + itemFont.Height
            e.Graphics.DrawString((InputBox7.Popis.Text & ":   " & InputBox7.Vysledek.Text & " " & InputBox7.Jednotka.Text), itemFont, Brushes.Black, X2, Y)
        End If
        '-----------------------------------------------------
        pn.Dispose()
        ' The thin footer rule lies 28 units above the bottom margin, and the footer text starts 6
        ' units below it.
        pn = New Pen(Drawing.Color.Black, 1)
        e.Graphics.DrawLine(pn, headerRect.Left, headerRect.Top + headerRect.Height - 28, headerRect.Width + headerRect.Left, headerRect.Top + headerRect.Height - 28)
        pn.Dispose()

        Dim strSize As SizeF = e.Graphics.MeasureString((AppProductName & " " & AppVerze), itemFont, headerRect.Width)
        e.Graphics.DrawString(AppProductName & " " & AppVerze, itemFont, System.Drawing.Brushes.Black, headerRect.Left, headerRect.Top + headerRect.Height - 22)
        strSize = e.Graphics.MeasureString(My.Application.Info.Copyright, itemFont, headerRect.Width)
        e.Graphics.DrawString(My.Application.Info.Copyright, itemFont, System.Drawing.Brushes.Black, headerRect.Width + headerRect.Left - strSize.Width, headerRect.Top + headerRect.Height - 22)

        itm = itm + 1 ' --- další strana 
        ' Always a single page, so PrintPage runs once per job.
        e.HasMorePages = False '---> ukončí tisk
    End Sub
#End Region
End Class
