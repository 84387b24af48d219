Partial Class MDIEasyElectro
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIEasyElectro))
		Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node0")
		Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node1")
		Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node2")
		Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node3")
		Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node4")
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
		Me.mnuSoubor = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNahled = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTisk = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuKonec = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuUpravy = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuKopirovat = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuVyjmout = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuVlozit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNastroje = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHledat = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuKalkulacka = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuJazyk = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLngCz = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLngSk = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuLngEn = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuTransTool = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuNapoveda = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuObsah = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuRegistrace = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAktualizace = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuOaplikaci = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.toolTisk = New System.Windows.Forms.ToolStripButton
		Me.ToolNahled = New System.Windows.Forms.ToolStripButton
		Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
		Me.toolKopirovat = New System.Windows.Forms.ToolStripButton
		Me.toolVyjmout = New System.Windows.Forms.ToolStripButton
		Me.toolVlozit = New System.Windows.Forms.ToolStripButton
		Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
		Me.toolHledat = New System.Windows.Forms.ToolStripButton
		Me.toolKalkulacka = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
		Me.toolNapoveda = New System.Windows.Forms.ToolStripButton
		Me.Status = New System.Windows.Forms.StatusStrip
		Me.StatusInfo1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.StatusInfo2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.Pauza1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.StatusDesetinyInfo = New System.Windows.Forms.ToolStripStatusLabel
		Me.StatusDesetiny = New System.Windows.Forms.ToolStripSplitButton
		Me.Des0 = New System.Windows.Forms.ToolStripMenuItem
		Me.Des1 = New System.Windows.Forms.ToolStripMenuItem
		Me.Des2 = New System.Windows.Forms.ToolStripMenuItem
		Me.Des3 = New System.Windows.Forms.ToolStripMenuItem
		Me.Des4 = New System.Windows.Forms.ToolStripMenuItem
		Me.Des5 = New System.Windows.Forms.ToolStripMenuItem
		Me.Des6 = New System.Windows.Forms.ToolStripMenuItem
		Me.Des7 = New System.Windows.Forms.ToolStripMenuItem
		Me.TreeView1 = New System.Windows.Forms.TreeView
		Me.TreeviewIcon = New System.Windows.Forms.ImageList(Me.components)
		Me.GeneralIcon = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.ModulIcon = New System.Windows.Forms.ImageList(Me.components)
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.Tlacitka = New System.Windows.Forms.Panel
		Me.cmdCal = New System.Windows.Forms.Button
		Me.cmdCls = New System.Windows.Forms.Button
		Me.MenuStrip1.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.Status.SuspendLayout()
		Me.Tlacitka.SuspendLayout()
		Me.SuspendLayout()
		'
		'MenuStrip1
		'
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSoubor, Me.mnuUpravy, Me.mnuNastroje, Me.mnuNapoveda})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(695, 24)
		Me.MenuStrip1.TabIndex = 0
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'mnuSoubor
		'
		Me.mnuSoubor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNahled, Me.mnuTisk, Me.ToolStripSeparator1, Me.mnuKonec})
		Me.mnuSoubor.Name = "mnuSoubor"
		Me.mnuSoubor.Size = New System.Drawing.Size(57, 20)
		Me.mnuSoubor.Text = "&Soubor"
		'
		'mnuNahled
		'
		Me.mnuNahled.Image = CType(resources.GetObject("mnuNahled.Image"), System.Drawing.Image)
		Me.mnuNahled.Name = "mnuNahled"
		Me.mnuNahled.Size = New System.Drawing.Size(149, 22)
		Me.mnuNahled.Text = "Náhled"
		'
		'mnuTisk
		'
		Me.mnuTisk.Image = CType(resources.GetObject("mnuTisk.Image"), System.Drawing.Image)
		Me.mnuTisk.Name = "mnuTisk"
		Me.mnuTisk.ShortcutKeyDisplayString = ""
		Me.mnuTisk.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
		Me.mnuTisk.Size = New System.Drawing.Size(149, 22)
		Me.mnuTisk.Text = "Tisk"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
		'
		'mnuKonec
		'
		Me.mnuKonec.Image = CType(resources.GetObject("mnuKonec.Image"), System.Drawing.Image)
		Me.mnuKonec.Name = "mnuKonec"
		Me.mnuKonec.ShortcutKeyDisplayString = ""
		Me.mnuKonec.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
		Me.mnuKonec.Size = New System.Drawing.Size(149, 22)
		Me.mnuKonec.Text = "Konec"
		'
		'mnuUpravy
		'
		Me.mnuUpravy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKopirovat, Me.mnuVyjmout, Me.mnuVlozit})
		Me.mnuUpravy.Name = "mnuUpravy"
		Me.mnuUpravy.Size = New System.Drawing.Size(56, 20)
		Me.mnuUpravy.Text = "Úpr&avy"
		'
		'mnuKopirovat
		'
		Me.mnuKopirovat.Image = CType(resources.GetObject("mnuKopirovat.Image"), System.Drawing.Image)
		Me.mnuKopirovat.Name = "mnuKopirovat"
		Me.mnuKopirovat.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
		Me.mnuKopirovat.Size = New System.Drawing.Size(167, 22)
		Me.mnuKopirovat.Text = "Kopírovat"
		'
		'mnuVyjmout
		'
		Me.mnuVyjmout.Image = CType(resources.GetObject("mnuVyjmout.Image"), System.Drawing.Image)
		Me.mnuVyjmout.Name = "mnuVyjmout"
		Me.mnuVyjmout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
		Me.mnuVyjmout.Size = New System.Drawing.Size(167, 22)
		Me.mnuVyjmout.Text = "Vyjmout"
		'
		'mnuVlozit
		'
		Me.mnuVlozit.Image = CType(resources.GetObject("mnuVlozit.Image"), System.Drawing.Image)
		Me.mnuVlozit.Name = "mnuVlozit"
		Me.mnuVlozit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
		Me.mnuVlozit.Size = New System.Drawing.Size(167, 22)
		Me.mnuVlozit.Text = "Vložit"
		'
		'mnuNastroje
		'
		Me.mnuNastroje.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHledat, Me.mnuKalkulacka, Me.ToolStripSeparator2, Me.mnuJazyk})
		Me.mnuNastroje.Name = "mnuNastroje"
		Me.mnuNastroje.Size = New System.Drawing.Size(63, 20)
		Me.mnuNastroje.Text = "&Nástroje"
		'
		'mnuHledat
		'
		Me.mnuHledat.Image = CType(resources.GetObject("mnuHledat.Image"), System.Drawing.Image)
		Me.mnuHledat.Name = "mnuHledat"
		Me.mnuHledat.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
		Me.mnuHledat.Size = New System.Drawing.Size(190, 22)
		Me.mnuHledat.Text = "Hledat rezistor"
		'
		'mnuKalkulacka
		'
		Me.mnuKalkulacka.Image = CType(resources.GetObject("mnuKalkulacka.Image"), System.Drawing.Image)
		Me.mnuKalkulacka.Name = "mnuKalkulacka"
		Me.mnuKalkulacka.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
		Me.mnuKalkulacka.Size = New System.Drawing.Size(190, 22)
		Me.mnuKalkulacka.Text = "Kalkulačka"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(187, 6)
		'
		'mnuJazyk
		'
		Me.mnuJazyk.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLngCz, Me.mnuLngSk, Me.mnuLngEn, Me.ToolStripSeparator7, Me.mnuTransTool})
		Me.mnuJazyk.Image = CType(resources.GetObject("mnuJazyk.Image"), System.Drawing.Image)
		Me.mnuJazyk.Name = "mnuJazyk"
		Me.mnuJazyk.Size = New System.Drawing.Size(190, 22)
		Me.mnuJazyk.Text = "Jazyk"
		'
		'mnuLngCz
		'
		Me.mnuLngCz.Image = CType(resources.GetObject("mnuLngCz.Image"), System.Drawing.Image)
		Me.mnuLngCz.Name = "mnuLngCz"
		Me.mnuLngCz.Size = New System.Drawing.Size(150, 22)
		Me.mnuLngCz.Text = "Česky"
		'
		'mnuLngSk
		'
		Me.mnuLngSk.Image = CType(resources.GetObject("mnuLngSk.Image"), System.Drawing.Image)
		Me.mnuLngSk.Name = "mnuLngSk"
		Me.mnuLngSk.Size = New System.Drawing.Size(150, 22)
		Me.mnuLngSk.Text = "Slovensky"
		'
		'mnuLngEn
		'
		Me.mnuLngEn.Image = CType(resources.GetObject("mnuLngEn.Image"), System.Drawing.Image)
		Me.mnuLngEn.Name = "mnuLngEn"
		Me.mnuLngEn.Size = New System.Drawing.Size(150, 22)
		Me.mnuLngEn.Text = "English"
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(147, 6)
		'
		'mnuTransTool
		'
		Me.mnuTransTool.Image = CType(resources.GetObject("mnuTransTool.Image"), System.Drawing.Image)
		Me.mnuTransTool.Name = "mnuTransTool"
		Me.mnuTransTool.Size = New System.Drawing.Size(150, 22)
		Me.mnuTransTool.Text = "EasyTranslator"
		'
		'mnuNapoveda
		'
		Me.mnuNapoveda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuObsah, Me.mnuRegistrace, Me.mnuImport, Me.ToolStripSeparator3, Me.mnuAktualizace, Me.ToolStripSeparator6, Me.mnuOaplikaci})
		Me.mnuNapoveda.Name = "mnuNapoveda"
		Me.mnuNapoveda.Size = New System.Drawing.Size(73, 20)
		Me.mnuNapoveda.Text = "Nápo&věda"
		'
		'mnuObsah
		'
		Me.mnuObsah.Image = CType(resources.GetObject("mnuObsah.Image"), System.Drawing.Image)
		Me.mnuObsah.Name = "mnuObsah"
		Me.mnuObsah.ShortcutKeys = System.Windows.Forms.Keys.F1
		Me.mnuObsah.Size = New System.Drawing.Size(135, 22)
		Me.mnuObsah.Text = "Obsah"
		Me.mnuObsah.Visible = False
		'
		'mnuRegistrace
		'
		Me.mnuRegistrace.Image = CType(resources.GetObject("mnuRegistrace.Image"), System.Drawing.Image)
		Me.mnuRegistrace.Name = "mnuRegistrace"
		Me.mnuRegistrace.Size = New System.Drawing.Size(135, 22)
		Me.mnuRegistrace.Text = "Koupit"
		'
		'mnuImport
		'
		Me.mnuImport.Image = CType(resources.GetObject("mnuImport.Image"), System.Drawing.Image)
		Me.mnuImport.Name = "mnuImport"
		Me.mnuImport.Size = New System.Drawing.Size(135, 22)
		Me.mnuImport.Text = "Aktivace"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(132, 6)
		'
		'mnuAktualizace
		'
		Me.mnuAktualizace.Image = CType(resources.GetObject("mnuAktualizace.Image"), System.Drawing.Image)
		Me.mnuAktualizace.Name = "mnuAktualizace"
		Me.mnuAktualizace.Size = New System.Drawing.Size(135, 22)
		Me.mnuAktualizace.Text = "Aktualizace"
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(132, 6)
		'
		'mnuOaplikaci
		'
		Me.mnuOaplikaci.Name = "mnuOaplikaci"
		Me.mnuOaplikaci.Size = New System.Drawing.Size(135, 22)
		Me.mnuOaplikaci.Text = "O aplikaci..."
		'
		'ToolStrip1
		'
		Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolTisk, Me.ToolNahled, Me.toolStripSeparator, Me.toolKopirovat, Me.toolVyjmout, Me.toolVlozit, Me.toolStripSeparator4, Me.toolHledat, Me.toolKalkulacka, Me.ToolStripSeparator5, Me.toolNapoveda})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(695, 31)
		Me.ToolStrip1.TabIndex = 1
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'toolTisk
		'
		Me.toolTisk.Image = CType(resources.GetObject("toolTisk.Image"), System.Drawing.Image)
		Me.toolTisk.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolTisk.Name = "toolTisk"
		Me.toolTisk.Size = New System.Drawing.Size(56, 28)
		Me.toolTisk.Text = "Tisk"
		'
		'ToolNahled
		'
		Me.ToolNahled.Image = CType(resources.GetObject("ToolNahled.Image"), System.Drawing.Image)
		Me.ToolNahled.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolNahled.Name = "ToolNahled"
		Me.ToolNahled.Size = New System.Drawing.Size(73, 28)
		Me.ToolNahled.Text = "Náhled"
		'
		'toolStripSeparator
		'
		Me.toolStripSeparator.Name = "toolStripSeparator"
		Me.toolStripSeparator.Size = New System.Drawing.Size(6, 31)
		'
		'toolKopirovat
		'
		Me.toolKopirovat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.toolKopirovat.Image = CType(resources.GetObject("toolKopirovat.Image"), System.Drawing.Image)
		Me.toolKopirovat.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolKopirovat.Name = "toolKopirovat"
		Me.toolKopirovat.Size = New System.Drawing.Size(28, 28)
		Me.toolKopirovat.Text = "Kopírovat"
		Me.toolKopirovat.Visible = False
		'
		'toolVyjmout
		'
		Me.toolVyjmout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.toolVyjmout.Image = CType(resources.GetObject("toolVyjmout.Image"), System.Drawing.Image)
		Me.toolVyjmout.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolVyjmout.Name = "toolVyjmout"
		Me.toolVyjmout.Size = New System.Drawing.Size(28, 28)
		Me.toolVyjmout.Text = "Vyjmout"
		Me.toolVyjmout.Visible = False
		'
		'toolVlozit
		'
		Me.toolVlozit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.toolVlozit.Image = CType(resources.GetObject("toolVlozit.Image"), System.Drawing.Image)
		Me.toolVlozit.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolVlozit.Name = "toolVlozit"
		Me.toolVlozit.Size = New System.Drawing.Size(28, 28)
		Me.toolVlozit.Text = "Vložit"
		Me.toolVlozit.Visible = False
		'
		'toolStripSeparator4
		'
		Me.toolStripSeparator4.Name = "toolStripSeparator4"
		Me.toolStripSeparator4.Size = New System.Drawing.Size(6, 31)
		Me.toolStripSeparator4.Visible = False
		'
		'toolHledat
		'
		Me.toolHledat.Image = CType(resources.GetObject("toolHledat.Image"), System.Drawing.Image)
		Me.toolHledat.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolHledat.Name = "toolHledat"
		Me.toolHledat.Size = New System.Drawing.Size(111, 28)
		Me.toolHledat.Text = "Hledat rezistor"
		'
		'toolKalkulacka
		'
		Me.toolKalkulacka.Image = CType(resources.GetObject("toolKalkulacka.Image"), System.Drawing.Image)
		Me.toolKalkulacka.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolKalkulacka.Name = "toolKalkulacka"
		Me.toolKalkulacka.Size = New System.Drawing.Size(91, 28)
		Me.toolKalkulacka.Text = "Kalkulačka"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
		Me.ToolStripSeparator5.Visible = False
		'
		'toolNapoveda
		'
		Me.toolNapoveda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.toolNapoveda.Image = CType(resources.GetObject("toolNapoveda.Image"), System.Drawing.Image)
		Me.toolNapoveda.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolNapoveda.Name = "toolNapoveda"
		Me.toolNapoveda.Size = New System.Drawing.Size(28, 28)
		Me.toolNapoveda.Text = "Nápověda"
		Me.toolNapoveda.Visible = False
		'
		'Status
		'
		Me.Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusInfo1, Me.StatusInfo2, Me.Pauza1, Me.StatusDesetinyInfo, Me.StatusDesetiny})
		Me.Status.Location = New System.Drawing.Point(0, 447)
		Me.Status.Name = "Status"
		Me.Status.Size = New System.Drawing.Size(695, 22)
		Me.Status.TabIndex = 3
		Me.Status.Text = "StatusStrip1"
		'
		'StatusInfo1
		'
		Me.StatusInfo1.Name = "StatusInfo1"
		Me.StatusInfo1.Size = New System.Drawing.Size(586, 17)
		Me.StatusInfo1.Spring = True
		Me.StatusInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'StatusInfo2
		'
		Me.StatusInfo2.Name = "StatusInfo2"
		Me.StatusInfo2.Size = New System.Drawing.Size(0, 17)
		'
		'Pauza1
		'
		Me.Pauza1.AutoSize = False
		Me.Pauza1.Name = "Pauza1"
		Me.Pauza1.Size = New System.Drawing.Size(10, 17)
		'
		'StatusDesetinyInfo
		'
		Me.StatusDesetinyInfo.DoubleClickEnabled = True
		Me.StatusDesetinyInfo.Image = CType(resources.GetObject("StatusDesetinyInfo.Image"), System.Drawing.Image)
		Me.StatusDesetinyInfo.Name = "StatusDesetinyInfo"
		Me.StatusDesetinyInfo.Size = New System.Drawing.Size(68, 17)
		Me.StatusDesetinyInfo.Text = "Desetiny"
		'
		'StatusDesetiny
		'
		Me.StatusDesetiny.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.StatusDesetiny.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Des0, Me.Des1, Me.Des2, Me.Des3, Me.Des4, Me.Des5, Me.Des6, Me.Des7})
		Me.StatusDesetiny.Image = CType(resources.GetObject("StatusDesetiny.Image"), System.Drawing.Image)
		Me.StatusDesetiny.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.StatusDesetiny.Name = "StatusDesetiny"
		Me.StatusDesetiny.Size = New System.Drawing.Size(16, 20)
		'
		'Des0
		'
		Me.Des0.Name = "Des0"
		Me.Des0.Size = New System.Drawing.Size(80, 22)
		Me.Des0.Text = "0"
		'
		'Des1
		'
		Me.Des1.Name = "Des1"
		Me.Des1.Size = New System.Drawing.Size(80, 22)
		Me.Des1.Text = "1"
		'
		'Des2
		'
		Me.Des2.Name = "Des2"
		Me.Des2.Size = New System.Drawing.Size(80, 22)
		Me.Des2.Text = "2"
		'
		'Des3
		'
		Me.Des3.Name = "Des3"
		Me.Des3.Size = New System.Drawing.Size(80, 22)
		Me.Des3.Text = "3"
		'
		'Des4
		'
		Me.Des4.Name = "Des4"
		Me.Des4.Size = New System.Drawing.Size(80, 22)
		Me.Des4.Text = "4"
		'
		'Des5
		'
		Me.Des5.Name = "Des5"
		Me.Des5.Size = New System.Drawing.Size(80, 22)
		Me.Des5.Text = "5"
		'
		'Des6
		'
		Me.Des6.Name = "Des6"
		Me.Des6.Size = New System.Drawing.Size(80, 22)
		Me.Des6.Text = "6"
		'
		'Des7
		'
		Me.Des7.Name = "Des7"
		Me.Des7.Size = New System.Drawing.Size(80, 22)
		Me.Des7.Text = "7"
		'
		'TreeView1
		'
		Me.TreeView1.CausesValidation = False
		Me.TreeView1.Cursor = System.Windows.Forms.Cursors.Default
		Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
		Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.TreeView1.ImageIndex = 0
		Me.TreeView1.ImageList = Me.TreeviewIcon
		Me.TreeView1.Location = New System.Drawing.Point(0, 55)
		Me.TreeView1.Name = "TreeView1"
		TreeNode1.Name = "Node000"
		TreeNode1.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		TreeNode1.Text = "Node0"
		TreeNode2.Name = "Node001"
		TreeNode2.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		TreeNode2.Text = "Node1"
		TreeNode3.Name = "Node002"
		TreeNode3.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		TreeNode3.Text = "Node2"
		TreeNode4.Name = "Node003"
		TreeNode4.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		TreeNode4.Text = "Node3"
		TreeNode5.Name = "Node004"
		TreeNode5.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		TreeNode5.Text = "Node4"
		Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5})
		Me.TreeView1.SelectedImageIndex = 0
		Me.TreeView1.Size = New System.Drawing.Size(200, 392)
		Me.TreeView1.TabIndex = 2
		Me.TreeView1.TabStop = False
		'
		'TreeviewIcon
		'
		Me.TreeviewIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.TreeviewIcon.ImageSize = New System.Drawing.Size(16, 16)
		Me.TreeviewIcon.TransparentColor = System.Drawing.Color.Transparent
		'
		'GeneralIcon
		'
		Me.GeneralIcon.ImageStream = CType(resources.GetObject("GeneralIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.GeneralIcon.TransparentColor = System.Drawing.Color.Transparent
		Me.GeneralIcon.Images.SetKeyName(0, "Main48sv.png")
		'
		'ToolStripComboBox1
		'
		Me.ToolStripComboBox1.Items.AddRange(New Object() {"0"})
		Me.ToolStripComboBox1.Margin = New System.Windows.Forms.Padding(2)
		Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
		Me.ToolStripComboBox1.Size = New System.Drawing.Size(121, 23)
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 500
		'
		'ModulIcon
		'
		Me.ModulIcon.ImageStream = CType(resources.GetObject("ModulIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ModulIcon.TransparentColor = System.Drawing.Color.Transparent
		Me.ModulIcon.Images.SetKeyName(0, "Tabulky4.png")
		Me.ModulIcon.Images.SetKeyName(1, "Jadra.gif")
		Me.ModulIcon.Images.SetKeyName(2, "Otvory2.gif")
		Me.ModulIcon.Images.SetKeyName(3, "Soucastky2.gif")
		Me.ModulIcon.Images.SetKeyName(4, "Dioda2.gif")
		Me.ModulIcon.Images.SetKeyName(5, "Tranzistor2.gif")
		Me.ModulIcon.Images.SetKeyName(6, "Stabilizator2.gif")
		Me.ModulIcon.Images.SetKeyName(7, "Rady2.gif")
		Me.ModulIcon.Images.SetKeyName(8, "Pojistky2.gif")
		Me.ModulIcon.Images.SetKeyName(9, "ZapTranz.gif")
		Me.ModulIcon.Images.SetKeyName(10, "Plosnespoje.gif")
		Me.ModulIcon.Images.SetKeyName(11, "Jednotky.gif")
		Me.ModulIcon.Images.SetKeyName(12, "Nasobky.gif")
		Me.ModulIcon.Images.SetKeyName(13, "ReckaAbeceda.gif")
		Me.ModulIcon.Images.SetKeyName(14, "Prevody.gif")
		Me.ModulIcon.Images.SetKeyName(15, "Prumer_Prurez.gif")
		Me.ModulIcon.Images.SetKeyName(16, "IP.gif")
		Me.ModulIcon.Images.SetKeyName(17, "Teplota.gif")
		Me.ModulIcon.Images.SetKeyName(18, "Prevody_Soucastky.gif")
		Me.ModulIcon.Images.SetKeyName(19, "BKTesla.gif")
		Me.ModulIcon.Images.SetKeyName(20, "BKRezistor.gif")
		Me.ModulIcon.Images.SetKeyName(21, "Tantal.gif")
		Me.ModulIcon.Images.SetKeyName(22, "CKKeramika.gif")
		Me.ModulIcon.Images.SetKeyName(23, "Veliciny.gif")
		Me.ModulIcon.Images.SetKeyName(24, "Prace.gif")
		Me.ModulIcon.Images.SetKeyName(25, "Energie.gif")
		Me.ModulIcon.Images.SetKeyName(26, "Frekvence.gif")
		Me.ModulIcon.Images.SetKeyName(27, "Indukce.gif")
		Me.ModulIcon.Images.SetKeyName(28, "Intenzita.gif")
		Me.ModulIcon.Images.SetKeyName(29, "Kondenzátor.gif")
		Me.ModulIcon.Images.SetKeyName(30, "UIR.gif")
		Me.ModulIcon.Images.SetKeyName(31, "StridavéVeliciny.gif")
		Me.ModulIcon.Images.SetKeyName(32, "JalovyOdpor2.gif")
		Me.ModulIcon.Images.SetKeyName(33, "RLC.gif")
		Me.ModulIcon.Images.SetKeyName(34, "Rezonance.gif")
		Me.ModulIcon.Images.SetKeyName(35, "StrUIR.gif")
		Me.ModulIcon.Images.SetKeyName(36, "Razeni.gif")
		Me.ModulIcon.Images.SetKeyName(37, "Utlum.gif")
		Me.ModulIcon.Images.SetKeyName(38, "Vodice.gif")
		Me.ModulIcon.Images.SetKeyName(39, "Zapojeni.gif")
		Me.ModulIcon.Images.SetKeyName(40, "555.gif")
		Me.ModulIcon.Images.SetKeyName(41, "Delice.gif")
		Me.ModulIcon.Images.SetKeyName(42, "Nasobic.gif")
		Me.ModulIcon.Images.SetKeyName(43, "PredRezistory.gif")
		Me.ModulIcon.Images.SetKeyName(44, "Repro.gif")
		Me.ModulIcon.Images.SetKeyName(45, "Rozsahy_stupnice.gif")
		Me.ModulIcon.Images.SetKeyName(46, "Usmernovace.gif")
		Me.ModulIcon.Images.SetKeyName(47, "Stabilizator.gif")
		Me.ModulIcon.Images.SetKeyName(48, "Zdvojovac.gif")
		Me.ModulIcon.Images.SetKeyName(49, "Ostatní.gif")
		Me.ModulIcon.Images.SetKeyName(50, "hledani.ico")
		Me.ModulIcon.Images.SetKeyName(51, "Baterie.gif")
		Me.ModulIcon.Images.SetKeyName(52, "Odecitani.gif")
		Me.ModulIcon.Images.SetKeyName(53, "Odstup.gif")
		Me.ModulIcon.Images.SetKeyName(54, "Otacky.gif")
		Me.ModulIcon.Images.SetKeyName(55, "Trafo.gif")
		Me.ModulIcon.Images.SetKeyName(56, "Spektrum.png")
		Me.ModulIcon.Images.SetKeyName(57, "BKCivka.png")
		Me.ModulIcon.Images.SetKeyName(58, "Chladic.gif")
		'
		'Splitter1
		'
		Me.Splitter1.Location = New System.Drawing.Point(200, 55)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(3, 392)
		Me.Splitter1.TabIndex = 10
		Me.Splitter1.TabStop = False
		'
		'Tlacitka
		'
		Me.Tlacitka.Controls.Add(Me.cmdCal)
		Me.Tlacitka.Controls.Add(Me.cmdCls)
		Me.Tlacitka.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Tlacitka.Location = New System.Drawing.Point(203, 405)
		Me.Tlacitka.Name = "Tlacitka"
		Me.Tlacitka.Size = New System.Drawing.Size(492, 42)
		Me.Tlacitka.TabIndex = 11
		'
		'cmdCal
		'
		Me.cmdCal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCal.Location = New System.Drawing.Point(401, 9)
		Me.cmdCal.Name = "cmdCal"
		Me.cmdCal.Size = New System.Drawing.Size(75, 23)
		Me.cmdCal.TabIndex = 1
		Me.cmdCal.Text = "Výpočet"
		Me.cmdCal.UseVisualStyleBackColor = True
		'
		'cmdCls
		'
		Me.cmdCls.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCls.Location = New System.Drawing.Point(320, 9)
		Me.cmdCls.Name = "cmdCls"
		Me.cmdCls.Size = New System.Drawing.Size(75, 23)
		Me.cmdCls.TabIndex = 2
		Me.cmdCls.Text = "Storno"
		Me.cmdCls.UseVisualStyleBackColor = True
		'
		'MDIEasyElectro
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(695, 469)
		Me.Controls.Add(Me.Tlacitka)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.TreeView1)
		Me.Controls.Add(Me.Status)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.MenuStrip1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.IsMdiContainer = True
		Me.KeyPreview = True
		Me.MainMenuStrip = Me.MenuStrip1
		Me.Name = "MDIEasyElectro"
		Me.Text = "Form1"
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.Status.ResumeLayout(False)
		Me.Status.PerformLayout()
		Me.Tlacitka.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
