' Opens the form tied to whichever TreeView1 node the user selects, choosing among the project's
' default form instances from My.Forms by the node's Name. Most branches embed the chosen form as
' a borderless MDI child that fills this window's client area. They copy the node's caption into
' its title and Label1, give its GeneralIcon this window's first GeneralIcon image, and set this
' window's Tlacitka visible or hidden for that entry. A form is shown on its first selection and
' only activated afterwards, so it keeps its state between visits, and forms opened earlier stay
' open beneath the current one. Selections are acted on only while StartApp is 0, and focus is
' handed back to the tree after each one.
Partial Public Class MDIEasyElectro
    Inherits System.Windows.Forms.Form

#Region "TreeView"
    ''' <summary>
    ''' Runs on every AfterSelect of TreeView1, whether the selection came from the mouse, the
    ''' keyboard or code assigning SelectedNode. The node's Name picks the branch while its Text
    ''' only supplies captions, so editing a caption is harmless but changing a Name disconnects
    ''' that node from its form.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' While StartApp holds any value other than 0 the whole dispatch is skipped and only the
        ' closing TreeView1.Focus call still runs. Code that selects nodes while StartApp is 0
        ' therefore opens forms as a side effect.
        If StartApp = 0 Then
            ' Name is already a String, so CType leaves the value as it is. Matching compares
            ' whole strings under the file's Option Compare setting. A Name that matches no Case,
            ' including an empty one, opens nothing. Because every Case label is distinct, their
            ' order has no effect.
            Select Case CType(e.Node.Name, String)
                ' Node000 is the only branch that sets no MdiParent, border, dock, scrolling or
                ' icon, so Tabulky appears with whatever window settings it already carries. It
                ' still receives the node caption, and Tlacitka is hidden.
                Case "Node000"
                    ' My.Forms hands back the project's default Tabulky instance, creating it on
                    ' first use and again after an earlier instance was disposed, so repeated
                    ' clicks reuse one form instead of stacking copies.
                    Dim X As Tabulky = My.Forms.Tabulky
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    ' With CausesValidation off, focus moving into this form does not raise
                    ' validation on the control losing focus, so switching forms from the tree is
                    ' not held up by a Validating handler elsewhere. Every branch sets it the same
                    ' way before showing.
                    X.CausesValidation = False
                    ' IsHandleCreated separates a form whose window does not exist yet (first use,
                    ' or a fresh instance after disposal) from one already created. The first
                    ' needs Show to build and display its window; the second only needs Activate.
                    If Not X.IsHandleCreated Then
                        X.Show()
                        ' TabIndex ends up 0 on both paths, so the outcome does not depend on
                        ' which branch of the If ran.
                        X.TabIndex = 0
                    Else
                        ' An existing instance is brought to the front as the user left it, with
                        ' entered values still in place, because the same object is reused rather
                        ' than rebuilt.
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    ' Clearing X only drops this local reference; the form lives on as the
                    ' My.Forms default instance and stays open.
                    X = Nothing
                ' Node057 maps to Tabulky_Spektrum. This block is the full sequence every later
                ' branch repeats, with only the node name, form type and Tlacitka value changing
                ' between them.
                Case "Node057"
                    Dim X As Tabulky_Spektrum = My.Forms.Tabulky_Spektrum
                    ' Assigning MdiParent before Show makes the form open inside this window's MDI
                    ' client area instead of as a separate top-level window. Me must be an MDI
                    ' container, or the assignment throws.
                    X.MdiParent = Me
                    ' No border plus Dock Fill makes the child cover the whole client area without
                    ' a title bar, so each opened form reads as a full page rather than a movable
                    ' window.
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    ' AutoScroll adds scroll bars when the form's controls reach past the docked
                    ' area, keeping large layouts reachable when the parent window is small.
                    X.AutoScroll = True
                    ' On the left GeneralIcon is the child's own control, on the right it is this
                    ' window's image list. Images(0) throws if that list holds no images, which
                    ' stops the branch before the form is shown.
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    ' Title and Label1 both take the node's displayed Text, so the heading always
                    ' matches the tree wording the user clicked.
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    ' Tlacitka belongs to this parent window, not to the child. Each branch,
                    ' Node000 included, sets it explicitly, so its state after a selection depends
                    ' only on the node chosen and never on the one before.
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    ' Show and Activate both run after all property assignments, so the form first
                    ' appears already docked, borderless and captioned.
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    ' The Tabulky_Spektrum instance stays registered in My.Forms after X is
                    ' cleared, which is what lets the next selection reach the Activate path.
                    X = Nothing
                ' Node005 opens Tabulky_Jadra with the same embedding steps; like every Tabulky_
                ' branch it hides Tlacitka.
                Case "Node005"
                    Dim X As Tabulky_Jadra = My.Forms.Tabulky_Jadra
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node054 opens Tabulky_Jednotky, embedded as above, with Tlacitka hidden.
                Case "Node054"
                    Dim X As Tabulky_Jednotky = My.Forms.Tabulky_Jednotky
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node055 opens Tabulky_Nasobky; Tlacitka is hidden here too.
                Case "Node055"
                    Dim X As Tabulky_Nasobky = My.Forms.Tabulky_Nasobky
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node006 opens Tabulky_Otvory with Tlacitka hidden, reusing one default instance
                ' across selections.
                Case "Node006"
                    Dim X As Tabulky_Otvory = My.Forms.Tabulky_Otvory
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node056 opens Tabulky_Recka, embedded and captioned as the other Tabulky_ forms,
                ' Tlacitka hidden.
                Case "Node056"
                    Dim X As Tabulky_Recka = My.Forms.Tabulky_Recka
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node007 opens Tabulky_Soucastky with Tlacitka hidden.
                Case "Node007"
                    Dim X As Tabulky_Soucastky = My.Forms.Tabulky_Soucastky
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node008 opens Tabulky_Diody with Tlacitka hidden.
                Case "Node008"
                    Dim X As Tabulky_Diody = My.Forms.Tabulky_Diody
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node009 opens Tabulky_Tranzistory with Tlacitka hidden; its form is a different
                ' type from the Tabulky_TranzistoryZap opened by Node013.
                Case "Node009"
                    Dim X As Tabulky_Tranzistory = My.Forms.Tabulky_Tranzistory
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node010 opens Tabulky_Stabilizatory with Tlacitka hidden.
                Case "Node010"
                    Dim X As Tabulky_Stabilizatory = My.Forms.Tabulky_Stabilizatory
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node011 opens Tabulky_Rady with Tlacitka hidden.
                Case "Node011"
                    Dim X As Tabulky_Rady = My.Forms.Tabulky_Rady
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node012 opens Tabulky_Pojistky with Tlacitka hidden.
                Case "Node012"
                    Dim X As Tabulky_Pojistky = My.Forms.Tabulky_Pojistky
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node013 opens Tabulky_TranzistoryZap with Tlacitka hidden.
                Case "Node013"
                    Dim X As Tabulky_TranzistoryZap = My.Forms.Tabulky_TranzistoryZap
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node014 opens Tabulky_Plosnespoje, the last Tabulky_ branch; across all fourteen
                ' Tabulky_ forms Tlacitka is hidden.
                Case "Node014"
                    Dim X As Tabulky_Plosnespoje = My.Forms.Tabulky_Plosnespoje
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node001 opens Prevody. Unlike Node000's Tabulky it is fully embedded as an MDI
                ' child, and Tlacitka is hidden.
                Case "Node001"
                    Dim X As Prevody = My.Forms.Prevody
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node015 opens Prevody_Prumer with Tlacitka shown. For example, choosing Node015
                ' shows Prumer with Tlacitka visible; choosing Node016 next brings up Prevody_IP
                ' and hides Tlacitka again.
                Case "Node015"
                    Dim X As Prevody_Prumer = My.Forms.Prevody_Prumer
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    ' Tlacitka is set True here, so it stays visible only until a node whose
                    ' branch sets it False is selected.
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node016 opens Prevody_IP with Tlacitka hidden.
                Case "Node016"
                    Dim X As Prevody_IP = My.Forms.Prevody_IP
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node017 opens Prevody_Teplota with Tlacitka shown.
                Case "Node017"
                    Dim X As Prevody_Teplota = My.Forms.Prevody_Teplota
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node018 opens Prevody_Soucastky with Tlacitka hidden.
                Case "Node018"
                    Dim X As Prevody_Soucastky = My.Forms.Prevody_Soucastky
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node058 opens Prevody_BKCivka with Tlacitka hidden; it sits among the Prevody_
                ' branches even though its node number is out of sequence, which is fine because
                ' only the Name string matters.
                Case "Node058"
                    Dim X As Prevody_BKCivka = My.Forms.Prevody_BKCivka
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node019 opens Prevody_BKTesla with Tlacitka shown, the only BK form here that
                ' shows it.
                Case "Node019"
                    Dim X As Prevody_BKTesla = My.Forms.Prevody_BKTesla
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node020 opens Prevody_BKRezistor with Tlacitka hidden.
                Case "Node020"
                    Dim X As Prevody_BKRezistor = My.Forms.Prevody_BKRezistor
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node021 opens Prevody_BKTantal with Tlacitka hidden.
                Case "Node021"
                    Dim X As Prevody_BKTantal = My.Forms.Prevody_BKTantal
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node022 opens Prevody_CKKeramika with Tlacitka hidden.
                Case "Node022"
                    Dim X As Prevody_CKKeramika = My.Forms.Prevody_CKKeramika
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node002 opens Veliciny with Tlacitka hidden; every group form opened by Node001
                ' to Node004 hides it.
                Case "Node002"
                    Dim X As Veliciny = My.Forms.Veliciny
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node024 opens Veliciny_Prace with Tlacitka shown.
                Case "Node024"
                    Dim X As Veliciny_Prace = My.Forms.Veliciny_Prace
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node025 opens Veliciny_Energie with Tlacitka shown.
                Case "Node025"
                    Dim X As Veliciny_Energie = My.Forms.Veliciny_Energie
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node026 opens Veliciny_Frekvence with Tlacitka shown.
                Case "Node026"
                    Dim X As Veliciny_Frekvence = My.Forms.Veliciny_Frekvence
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node027 opens Veliciny_Indukce with Tlacitka shown.
                Case "Node027"
                    Dim X As Veliciny_Indukce = My.Forms.Veliciny_Indukce
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node028 opens Veliciny_Intenzita with Tlacitka shown.
                Case "Node028"
                    Dim X As Veliciny_Intenzita = My.Forms.Veliciny_Intenzita
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node029 opens Veliciny_Kapacita with Tlacitka shown.
                Case "Node029"
                    Dim X As Veliciny_Kapacita = My.Forms.Veliciny_Kapacita
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node030 opens Veliciny_UIR with Tlacitka shown; Node035 opens a separate form
                ' type, Veliciny_StrUIR.
                Case "Node030"
                    Dim X As Veliciny_UIR = My.Forms.Veliciny_UIR
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node031 opens Veliciny_Stridave and, unlike its Node024 to Node030 neighbours,
                ' hides Tlacitka.
                Case "Node031"
                    Dim X As Veliciny_Stridave = My.Forms.Veliciny_Stridave
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node032 opens Veliciny_JalovyOdpor with Tlacitka shown.
                Case "Node032"
                    Dim X As Veliciny_JalovyOdpor = My.Forms.Veliciny_JalovyOdpor
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node033 opens Veliciny_RLC with Tlacitka shown.
                Case "Node033"
                    Dim X As Veliciny_RLC = My.Forms.Veliciny_RLC
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node034 opens Veliciny_Rezonance with Tlacitka shown.
                Case "Node034"
                    Dim X As Veliciny_Rezonance = My.Forms.Veliciny_Rezonance
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node035 opens Veliciny_StrUIR with Tlacitka shown.
                Case "Node035"
                    Dim X As Veliciny_StrUIR = My.Forms.Veliciny_StrUIR
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node036 opens Veliciny_Razeni and hides Tlacitka, one of two Veliciny_ forms
                ' that do so, the other being Node031.
                Case "Node036"
                    Dim X As Veliciny_Razeni = My.Forms.Veliciny_Razeni
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node037 opens Veliciny_Utlum with Tlacitka shown.
                Case "Node037"
                    Dim X As Veliciny_Utlum = My.Forms.Veliciny_Utlum
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node038 opens Veliciny_Vodice with Tlacitka shown.
                Case "Node038"
                    Dim X As Veliciny_Vodice = My.Forms.Veliciny_Vodice
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node003 opens Zapojeni with Tlacitka hidden.
                Case "Node003"
                    Dim X As Zapojeni = My.Forms.Zapojeni
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node039 opens Zapojeni_555 with Tlacitka shown.
                Case "Node039"
                    Dim X As Zapojeni_555 = My.Forms.Zapojeni_555
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node040 opens Zapojeni_Delice with Tlacitka shown.
                Case "Node040"
                    Dim X As Zapojeni_Delice = My.Forms.Zapojeni_Delice
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node041 opens Zapojeni_Nasobic with Tlacitka shown.
                Case "Node041"
                    Dim X As Zapojeni_Nasobic = My.Forms.Zapojeni_Nasobic
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node042 opens Zapojeni_PredRezistory with Tlacitka shown.
                Case "Node042"
                    Dim X As Zapojeni_PredRezistory = My.Forms.Zapojeni_PredRezistory
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node043 opens Zapojeni_Repro with Tlacitka shown.
                Case "Node043"
                    Dim X As Zapojeni_Repro = My.Forms.Zapojeni_Repro
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node044 opens Zapojeni_Rozsahy with Tlacitka shown.
                Case "Node044"
                    Dim X As Zapojeni_Rozsahy = My.Forms.Zapojeni_Rozsahy
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node045 opens Zapojeni_Usmernovace with Tlacitka shown.
                Case "Node045"
                    Dim X As Zapojeni_Usmernovace = My.Forms.Zapojeni_Usmernovace
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node053 opens Zapojeni_Stabilizator and hides Tlacitka, the only Zapojeni_ form
                ' that does.
                Case "Node053"
                    Dim X As Zapojeni_Stabilizator = My.Forms.Zapojeni_Stabilizator
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node046 opens Zapojeni_Zdvojovac with Tlacitka shown.
                Case "Node046"
                    Dim X As Zapojeni_Zdvojovac = My.Forms.Zapojeni_Zdvojovac
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node004 opens Ostatni with Tlacitka hidden.
                Case "Node004"
                    Dim X As Ostatni = My.Forms.Ostatni
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = False
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node059 opens Ostatni_Chladice with Tlacitka shown; every Ostatni_ branch shows
                ' it.
                Case "Node059"
                    Dim X As Ostatni_Chladice = My.Forms.Ostatni_Chladice
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node052 opens Ostatni_Hledani with Tlacitka shown.
                Case "Node052"
                    Dim X As Ostatni_Hledani = My.Forms.Ostatni_Hledani
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node047 opens Ostatni_Baterie with Tlacitka shown.
                Case "Node047"
                    Dim X As Ostatni_Baterie = My.Forms.Ostatni_Baterie
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node048 opens Ostatni_Odecitani with Tlacitka shown.
                Case "Node048"
                    Dim X As Ostatni_Odecitani = My.Forms.Ostatni_Odecitani
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node049 opens Ostatni_Odstup with Tlacitka shown.
                Case "Node049"
                    Dim X As Ostatni_Odstup = My.Forms.Ostatni_Odstup
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node050 opens Ostatni_Otacky with Tlacitka shown.
                Case "Node050"
                    Dim X As Ostatni_Otacky = My.Forms.Ostatni_Otacky
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
                ' Node051 opens Ostatni_Trafo with Tlacitka shown; it is the last Case, and any
                ' Name not listed falls out of the Select with no form touched.
                Case "Node051"
                    Dim X As Ostatni_Trafo = My.Forms.Ostatni_Trafo
                    X.MdiParent = Me
                    X.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    X.Dock = DockStyle.Fill
                    X.AutoScroll = True
                    X.GeneralIcon.Image = GeneralIcon.Images(0)
                    X.Text = e.Node.Text
                    X.Label1.Text = e.Node.Text
                    Tlacitka.Visible = True
                    X.CausesValidation = False
                    If Not X.IsHandleCreated Then
                        X.Show()
                        X.TabIndex = 0
                    Else
                        X.Activate()
                        X.TabIndex = 0
                    End If
                    X = Nothing
            End Select
        End If
        ' Runs after every selection, including ignored ones and names with no Case. Show and
        ' Activate hand focus to the child, so this call tries to pull it back, letting keyboard
        ' navigation continue in the tree.
        TreeView1.Focus()
    End Sub
#End Region
End Class
