Imports System.Reflection

''' <summary>
''' Spouští hlavní okno tak, jak ho spouští aplikace, a zavírá modální dialogy (MessageBox,
''' Omezeni, Aktivace ...), které by jinak test zastavily; jejich texty si pamatuje.
''' </summary>
Module Pomocnik

    Public Dialogy As New List(Of String)
    Public DialogyStartu As List(Of String)
    Private Odpoved As DialogResult = DialogResult.OK
    Private Obsluha As Action(Of Form)
    Private Obslouzene As New HashSet(Of Form)
    Private WithEvents Hodiny As New Timer With {.Interval = 150}

    Public Function Hlavni() As MDIEasyElectro
        Dim f As MDIEasyElectro = EasyElectro.My.MyProject.Forms.MDIEasyElectro
        If Not f.Visible Then
            Odpovidat(DialogResult.OK)
            f.Show()
            Application.DoEvents()
            DialogyStartu = New List(Of String)(Dialogy)
        End If
        Return f
    End Function

    ''' <summary>Každý další modální dialog dostane Vysledek; Akce s ním smí předtím pracovat.</summary>
    Public Sub Odpovidat(ByVal Vysledek As DialogResult, Optional ByVal Akce As Action(Of Form) = Nothing)
        Odpoved = Vysledek
        Obsluha = Akce
        Dialogy.Clear()
        Obslouzene.Clear()
        Hodiny.Start()
    End Sub

    Private Sub Hodiny_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Hodiny.Tick
        Dim Formy As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        For Each f As Form In Formy
            If f.Modal And f.Visible And Not Obslouzene.Contains(f) Then
                ' Akce může otevřít další dialog; ten obslouží vnořený tik, tento se už znovu neobsluhuje.
                Obslouzene.Add(f)
                Dim Pole As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Dialogy.Add(f.Name & "|" & f.Text & "|" & If(Pole Is Nothing, "", CStr(Pole.GetValue(f))))
                If Obsluha IsNot Nothing Then
                    ' Dialog otevřený akcí (např. MessageBox) obslouží další časovač; tento tik zatím běží.
                    Dim Vnoreny As New Timer With {.Interval = 150}
                    AddHandler Vnoreny.Tick, AddressOf Hodiny_Tick
                    Vnoreny.Start()
                    Obsluha(f)
                    Vnoreny.Dispose()
                End If
                If f.Visible Then f.DialogResult = Odpoved
            End If
        Next
    End Sub

    ''' <summary>Otevře stránku kliknutím na uzel stromu, jako to dělá uživatel.</summary>
    Public Sub Klik(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Public Function Otevri(ByVal Uzel As String) As Form
        Dim m As MDIEasyElectro = Hlavni()
        Dim n As TreeNode = m.TreeView1.Nodes.Find(Uzel, True)(0)
        m.TreeView1.SelectedNode = Nothing
        m.TreeView1.SelectedNode = n
        Application.DoEvents()
        Return m.ActiveMdiChild
    End Function

End Module

''' <summary>
''' Test za aktivací: test sám nastaví SW a Desetiny (program to nikdy nedělá) a po sobě vrátí zkušební stav.
''' </summary>
Public MustInherit Class ZaAktivaci
    Implements IDisposable

    Protected m As MDIEasyElectro

    Public Sub New()
        m = Hlavni()
        SW = 1
        Desetiny = "0.###"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SW = 0
        Desetiny = "0"
    End Sub

    ''' <summary>Vyplní pole a opustí ho, takže proběhne jeho kontrola (Validating), pak stiskne Výpočet.</summary>
    Protected Sub Zadej(ByVal Box As InputBox, ByVal Hodnota As String)
        Box.TextBox.Focus()
        Box.TextBox.Text = Hodnota
        m.cmdCal.Focus()
        Application.DoEvents()
    End Sub

    Protected Sub Vypocti()
        Odpovidat(DialogResult.OK)
        m.cmdCal.PerformClick()
        Application.DoEvents()
    End Sub

    Protected Function Vysledek(ByVal Box As InputBox) As String
        Return Box.Vysledek.Text & " " & Box.Jednotka.Text
    End Function

    ''' <summary>Stiskne Tisk hlavního okna; vrátí text nového PDF z tiskárny PDF (cups-pdf), "" když žádné nevznikne.</summary>
    Protected Function Vytiskni() As String
        Dim Slozka As String = Environment.GetEnvironmentVariable("PDF_OUT")
        Dim Pred As String() = IO.Directory.GetFiles(Slozka, "*.pdf")
        m.toolTisk.PerformClick()
        For i As Integer = 1 To 150
            Threading.Thread.Sleep(200)
            Dim Soubor As String = IO.Directory.GetFiles(Slozka, "*.pdf").FirstOrDefault(Function(s) Not Pred.Contains(s))
            If Soubor IsNot Nothing Then
                Threading.Thread.Sleep(500)
                Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & Soubor & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim Text As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return Text
            End If
        Next
        Return ""
    End Function
End Class

''' <summary>
''' Všechny testy sdílejí jedno hlavní okno. Na konci se okna uvolní a finalizují ještě za běhu GDI+;
''' při uvolnění domény by finalizace formulářů pod Mono selhala a runner by nevypsal výsledek.
''' </summary>
<CollectionDefinition("Okno")>
Public Class Okno
    Implements ICollectionFixture(Of Okno), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToArray()
            f.Dispose()
        Next
        For Each f As Form In {EasyElectro.My.MyProject.Forms.Aktivace, EasyElectro.My.MyProject.Forms.OAplikaci, EasyElectro.My.MyProject.Forms.Aktualizace, EasyElectro.My.MyProject.Forms.Omezeni}
            f.Dispose()
        Next
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
