Imports System.Threading
Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class MDIEasyElectro

    Inherits Form

    Sub Preklad() 'DOČASNÉ!!

        Dim dir As String = Language & "/MDI/"
        'MeniF
        mnuSoubor.Text = Translate(dir & "mnuSoubor", "&Soubor")
        mnuNahled.Text = Translate(dir & "mnuNahled", "Tiskový náhled")
        mnuTisk.Text = Translate(dir & "mnuTisk", "Tisk")
        mnuKonec.Text = Translate(dir & "mnuKonec", "Konec")

        mnuUpravy.Text = Translate(dir & "mnuUpravy", "Úpr&avy")
        mnuKopirovat.Text = Translate(dir & "mnuKopirovat", "Kopírovat")
        mnuVyjmout.Text = Translate(dir & "mnuVyjmout", "Vyjmout")
        mnuVlozit.Text = Translate(dir & "mnuVlozit", "Vlozit")

        mnuNastroje.Text = Translate(dir & "mnuNastroje", "&Nástroje")
        mnuHledat.Text = Translate(dir & "mnuHledat", "Hledat rezistor")
        mnuKalkulacka.Text = Translate(dir & "mnuKalkulacka", "Kalkulačka")
        mnuJazyk.Text = Translate(dir & "mnuJazyk", "Jazyk")

        mnuNapoveda.Text = Translate(dir & "mnuNapoveda", "Nápo&věda")
        mnuObsah.Text = Translate(dir & "mnuObsah", "Obsah")
        mnuRegistrace.Text = Translate(dir & "mnuKoupit", "Koupit")
        mnuImport.Text = Translate(dir & "mnuImport", "Aktivace")
        mnuAktualizace.Text = Translate(dir & "mnuAktualizace", "Aktualizace")
        mnuOaplikaci.Text = Translate(dir & "mnuOaplikaci", "O aplikaci.") & "..."

        'ToolBar
        toolTisk.Text = mnuTisk.Text
        ToolNahled.Text = mnuNahled.Text
        toolKopirovat.Text = mnuKopirovat.Text
        toolVyjmout.Text = mnuVyjmout.Text
        toolVlozit.Text = mnuVlozit.Text
        toolHledat.Text = mnuHledat.Text
        toolKalkulacka.Text = mnuKalkulacka.Text
        toolNapoveda.Text = mnuNapoveda.Text

        'STATUSBAROVE IKONY A TEXTY
        StatusDesetinyInfo.Text = Translate(dir & "Desetiny", "Desetinná místa")
        dir = Language & "/Global/"
        'TLACIDLA + Label
        cmdCal.Text = Translate(dir & "cmdCal", "Výpočet")
        cmdCls.Text = Translate(dir & "cmdCls", "Smazat")
    End Sub

    'NASTAVENI NODES
    Sub NastavNody()

        Dim intIndex As Integer
        For intIndex = 0 To ModulIcon.Images.Count - 1
            TreeviewIcon.Images.Add(ModulIcon.Images(intIndex))
        Next
        'NAIMPORTOVANI IKON DO TREEVIEW/MODULES
        TreeView1.Nodes(0).ImageIndex = 0
        TreeView1.Nodes(0).SelectedImageIndex = 0
        TreeView1.Nodes(1).ImageIndex = 14
        TreeView1.Nodes(1).SelectedImageIndex = 14
        TreeView1.Nodes(2).ImageIndex = 23
        TreeView1.Nodes(2).SelectedImageIndex = 23
        TreeView1.Nodes(3).ImageIndex = 39
        TreeView1.Nodes(3).SelectedImageIndex = 39
        TreeView1.Nodes(4).ImageIndex = 49
        TreeView1.Nodes(4).SelectedImageIndex = 49

        Dim dir As String = Language & "/Global/"
        '-----
        TreeView1.Nodes(0).Text = Translate(dir & "Node000", "Tabulky")
        TreeView1.Nodes(1).Text = Translate(dir & "Node001", "Převody")
        TreeView1.Nodes(2).Text = Translate(dir & "Node002", "Veličiny")
        TreeView1.Nodes(3).Text = Translate(dir & "Node003", "Zapojení")
        TreeView1.Nodes(4).Text = Translate(dir & "Node004", "Ostatní")

        Dim subnode As TreeNode

        'subnodes --------------------------------------------------------------
        With TreeView1.Nodes(0)
            .Nodes.Add("Node057", Translate(dir & "Node057", "Elektromagnetické spektrum"), 56, 56)
            .Nodes.Add("Node005", Translate(dir & "Node005", "Jádra transformátorů"), 1, 1)
            .Nodes.Add("Node054", Translate(dir & "Node054", "Jednotky"), 11, 11)
            .Nodes.Add("Node055", Translate(dir & "Node055", "Násobky"), 12, 12)
            .Nodes.Add("Node006", Translate(dir & "Node006", "Předvrtání otvorů pro závity"), 2, 2)
            .Nodes.Add("Node056", Translate(dir & "Node056", "Řecká abeceda"), 13, 13)
            'SUB-SUB -----------------------------------------------------------
            subnode = .Nodes.Add("Node007", Translate(dir & "Node007", "Součástky"), 3, 3)
            subnode.Nodes.Add("Node008", Translate(dir & "Node008", "Porovnávací tabulka diod"), 4, 4)
            subnode.Nodes.Add("Node009", Translate(dir & "Node009", "Porovnávací tabulka tranzistorů"), 5, 5)
            subnode.Nodes.Add("Node010", Translate(dir & "Node010", "Pracovní limity stabilizátorů") & " 78xx/79xx", 6, 6)
            subnode.Nodes.Add("Node012", Translate(dir & "Node012", "Vypínací proud trubičkových pojistek"), 8, 8)
            subnode.Nodes.Add("Node011", Translate(dir & "Node011", "Výrobní řady součástek"), 7, 7)
            subnode.Nodes.Add("Node013", Translate(dir & "Node013", "Základní zapojení tranzistorů"), 9, 9)
            '------------------------------------------------------------------
            .Nodes.Add("Node014", Translate(dir & "Node014", "Zatížitelnost plošných spojů"), 10, 10)
        End With

        With TreeView1.Nodes(1)
            .Nodes.Add("Node015", Translate(dir & "Node015", "Průměr, průřez vodiče"), 15, 15)
            .Nodes.Add("Node016", Translate(dir & "Node016", "Stupeň krytí elektrických předmětů"), 16, 16)
            .Nodes.Add("Node017", Translate(dir & "Node017", "Teplota"), 17, 17)
            'SUB-SUB -----------------------------------------------------------
            subnode = .Nodes.Add("Node018", Translate(dir & "Node018", "Značení součástek"), 18, 18)
            subnode.Nodes.Add("Node058", Translate(dir & "Node058", "Barevný kód cívek"), 57, 57)
            subnode.Nodes.Add("Node019", Translate(dir & "Node019", "Barevný kód diskových kondenzátorů Tesla"), 19, 19)
            subnode.Nodes.Add("Node020", Translate(dir & "Node020", "Barevný kód rezistorů"), 20, 20)
            subnode.Nodes.Add("Node021", Translate(dir & "Node021", "Barevný kód tantalových kondenzátorů"), 21, 21)
            subnode.Nodes.Add("Node022", Translate(dir & "Node022", "Keramické kondenzátory"), 22, 22)
            '------------------------------------------------------------------
        End With

        With TreeView1.Nodes(2)
            .Nodes.Add("Node024", Translate(dir & "Node024", "Elektrická práce"), 24, 24)
            .Nodes.Add("Node025", Translate(dir & "Node025", "Energie kondenzátoru a cívky"), 25, 25)
            .Nodes.Add("Node026", Translate(dir & "Node026", "Frekvence, vlnová délka a doba periody"), 26, 26)
            .Nodes.Add("Node027", Translate(dir & "Node027", "Indukčnost"), 27, 27)
            .Nodes.Add("Node028", Translate(dir & "Node028", "Intenzita elektromagnetického pole"), 28, 28)
            .Nodes.Add("Node029", Translate(dir & "Node029", "Kapacita"), 29, 29)
            .Nodes.Add("Node030", Translate(dir & "Node030", "Ohmův zákon"), 30, 30)
            subnode = .Nodes.Add("Node031", Translate(dir & "Node031", "Střídavé veličiny"), 31, 31)
            subnode.Nodes.Add("Node032", Translate(dir & "Node032", "Jalový odpor"), 32, 32)
            subnode.Nodes.Add("Node033", Translate(dir & "Node033", "RLC v obvodu střídavého proudu"), 33, 33)
            subnode.Nodes.Add("Node034", Translate(dir & "Node034", "Rezonanční obvody"), 34, 34)
            subnode.Nodes.Add("Node035", Translate(dir & "Node035", "Střídavé napětí, proud a výkon/příkon"), 35, 35)
            .Nodes.Add("Node036", Translate(dir & "Node036", "Řazení součástek"), 36, 36)
            .Nodes.Add("Node037", Translate(dir & "Node037", "Úroveň, útlum, zisk a výkon"), 37, 37)
            .Nodes.Add("Node038", Translate(dir & "Node038", "Vodiče"), 38, 38)
        End With

        With TreeView1.Nodes(3)
            .Nodes.Add("Node039", Translate(dir & "Node039", "Časovač 555"), 40, 40)
            .Nodes.Add("Node040", Translate(dir & "Node040", "Děliče napětí"), 41, 41)
            .Nodes.Add("Node041", Translate(dir & "Node041", "Násobič střídavého napětí"), 42, 42)
            .Nodes.Add("Node042", Translate(dir & "Node042", "Předřadné rezistory"), 43, 43)
            .Nodes.Add("Node043", Translate(dir & "Node043", "Reproduktorové výhybky"), 44, 44)
            .Nodes.Add("Node044", Translate(dir & "Node044", "Rozsahy měřících přístrojů"), 45, 45)
            .Nodes.Add("Node045", Translate(dir & "Node045", "Usměrňovače"), 46, 46)
            .Nodes.Add("Node053", Translate(dir & "Node053", "Základní zapojení stabilizátorů") & " 78xx/79xx", 47, 47)
            .Nodes.Add("Node046", Translate(dir & "Node046", "Zdvojovač střídavého napětí"), 48, 48)
            '--
        End With

        With TreeView1.Nodes(4)
            .Nodes.Add("Node059", Translate(dir & "Node059", "Chlazení aktivních součástek"), 58, 58)
            .Nodes.Add("Node052", Translate(dir & "Node052", "Kombinace rezistorů"), 50, 50)
            .Nodes.Add("Node047", Translate(dir & "Node047", "Nabíjení/Vybíjení NiCd a NiMH baterií"), 51, 51)
            .Nodes.Add("Node048", Translate(dir & "Node048", "Stupnice víceúčelového měřícího přístroje"), 52, 52)
            .Nodes.Add("Node049", Translate(dir & "Node049", "Odstup cizích napětí"), 53, 53)
            .Nodes.Add("Node050", Translate(dir & "Node050", "Synchronní otáčky elektromotorů"), 54, 54)
            .Nodes.Add("Node051", Translate(dir & "Node051", "Transformátory"), 55, 55)
        End With

        If StartApp = 1 Then

            ' When the program starts, Tree.cfg is loaded and its items
            ' are inserted into the TreeList (ListView) as start nodes.

            Dim binaryFormatter As BinaryFormatter = New BinaryFormatter

            Try
                Using fileStream As System.IO.FileStream = New System.IO.FileStream(UserAppPath & "\Tree.cfg", System.IO.FileMode.Open)
                    TreeList.Items.AddRange(binaryFormatter.Deserialize(fileStream).ToArray(GetType(ListViewItem)))
                    fileStream.Close()
                End Using

            Catch
            End Try

            For Each node As TreeNode In TreeView1.Nodes
                ScanNode(node)
            Next
            StartApp = 0
        End If
    End Sub

#Region "Před otevřením..."

    Private Sub Me_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        mnuKonec_Click(sender, e)
    End Sub

    Private Sub MDIForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LanguageSetting()
        CheckNewVersion(False)
        Dim dir As String = Language & "/MDI/"
        Dim dirG As String = Language & "/Global/"

        Splash.Progress.Maximum = 8
        Splash.Show()
        Splash.Refresh()
        System.Threading.Thread.Sleep(Delay)

        Main()

        SetSW3(t30)
        Dim w As DialogResult
        Splash.Progress.Value += 1
        System.Threading.Thread.Sleep(Delay)

        If SW = 0 Then
            Me.Text = AppProductName & " - " & Translate(dir & "Info03", "Počet dní do aktivace") & ": " & t30
            StatusDesetiny.Text = "0"
            Desetiny = "0"
            StatusDesetinyInfo.Enabled = False
            StatusDesetiny.Enabled = False
        Else
            If SW = 2 Then
                Me.Text = AppProductName
            ElseIf SW = 1 Then
                Me.Text = AppProductName
                ToolStripSeparator3.Visible = False
                mnuRegistrace.Visible = False
                mnuImport.Visible = False
            End If

            If ReadSetting("Setting", "Desetiny") = "1" Then
                StatusDesetiny.Text = "1"
                Desetiny = "0.0"
            ElseIf ReadSetting("Setting", "Desetiny") = "2" Then
                StatusDesetiny.Text = "2"
                Desetiny = "0.00"
            ElseIf ReadSetting("Setting", "Desetiny") = "3" Then
                StatusDesetiny.Text = "3"
                Desetiny = "0.000"
            ElseIf ReadSetting("Setting", "Desetiny") = "4" Then
                StatusDesetiny.Text = "4"
                Desetiny = "0.0000"
            ElseIf ReadSetting("Setting", "Desetiny") = "5" Then
                StatusDesetiny.Text = "5"
                Desetiny = "0.00000"
            ElseIf ReadSetting("Setting", "Desetiny") = "6" Then
                StatusDesetiny.Text = "6"
                Desetiny = "0.000000"
            ElseIf ReadSetting("Setting", "Desetiny") = "7" Then
                StatusDesetiny.Text = "7"
                Desetiny = "0.0000000"
            Else
                StatusDesetiny.Text = "0"
                Desetiny = "0"
            End If
        End If

        Splash.Progress.Value += 1
        System.Threading.Thread.Sleep(Delay)
        toolTisk.ToolTipText = PrintDialog1.PrinterSettings.PrinterName
        Splash.Close()

        If SW = 0 Or SW = 2 Then

            If t30 = 1000 Then

                If SW = 0 Then
                    w = MessageBox.Show(Translate(dir & "Info05", "Zkušební doba vypršela") & ". " & Translate(dirG & "Error021", "Kliknutím na ""Ano"" koupíte aktivační klíč") & ", " & Translate(dirG & "Error022", "kliknutím na ""Ne"" provedete aktivaci aplikace") & ". " & Translate(dirG & "Error023", "Kliknutím na ""Storno"" bude aplikace ukončena") & ".", AppProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                ElseIf SW = 2 Then
                    w = MessageBox.Show(Translate(dirG & "Error024", "Platnost Vašeho aktivačního klíče vypršela") & ". " & Translate(dirG & "Error021", "Kliknutím na ""Ano"" koupíte aktivační klíč") & ", " & Translate(dirG & "Error022", "kliknutím na ""Ne"" provedete aktivaci aplikace") & ". " & Translate(dirG & "Error023", "Kliknutím na ""Storno"" bude aplikace ukončena") & ".", AppProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                End If

                If w = DialogResult.Yes Then
                    Process.Start(UrlReg)
                    End
                ElseIf w = DialogResult.No Then
                    Kill = 1
                    Aktivace.ShowDialog()
                Else
                    End
                End If

                If Kill = 1 Then
                    End
                End If

            End If


        End If

        If SW = 0 Then
            If ReadSetting("Setting", "Warning") <> "1" Then
                Omezeni.ShowDialog()
            End If
        End If

        Try

            If ReadSetting("Setting", "WindowState") = "2" Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.Width = ReadSetting("Setting", "Width")
                Me.Height = ReadSetting("Setting", "Height")
                Me.Location = New Point(ReadSetting("Setting", "Left"), ReadSetting("Setting", "Top"))

            End If
            Dim x1 As Integer = ReadSetting("Setting", "SplitterBar")
            If x1 = "0" Then
                TreeView1.Width = 50
            Else
                TreeView1.Width = x1
            End If


        Catch ex As Exception
            StandardChyba()
        End Try


        'Default FORM TABULKY
        With Tabulky
            .MdiParent = Me
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Fill
            .AutoScroll = True
            .GeneralIcon.Image = GeneralIcon.Images(0)
            .Show()
        End With
        TreeView1.SelectedNode = TreeView1.Nodes(0)

    End Sub
#End Region

    Private Sub toolTisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolTisk.Click
        Dim dir As String = Language & "/MDI/"
        If SW = 0 Then

            Dim w As DialogResult = MessageBox.Show(Translate(dir & "Info02", "Funkce je dostupná pouze v aktivované verzi") & ". " & Translate(dir & "Info04", "Přejete si koupit aplikaci") & "?", AppProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If w = DialogResult.Yes Then
                Process.Start(UrlReg)
            Else
                'Pokud neprovede zadnou vazbu, takze neprovede nic.
            End If


        Else

            Try
                CObj(ActiveMdiChild).Tisk()

            Catch exc As MissingMemberException
                'seems that method doesn't exist.
            Catch ex As Exception
                StandardChyba()
            End Try

        End If
    End Sub

    Private Sub ScanNode(ByVal node As TreeNode)

        Dim subNode As TreeNode

        Application.DoEvents()

        Dim item As ListViewItem

        If StartApp = 0 Then
            'OPEN NODE---------------------------------------
            If node.IsExpanded Then
                TreeList.Items.Add(node.Text)
            End If
            '------------------------------------------------
        Else
            'EXPAND NODE-------------------------------------
            For Each item In TreeList.Items
                If item.Text = node.Text Then
                    node.Expand()
                    Exit For
                End If
            Next
            '------------------------------------------------
        End If

        If node.Nodes.Count > 0 Then
            For Each subNode In node.Nodes
                ScanNode(subNode)
            Next
        End If

    End Sub

End Class
