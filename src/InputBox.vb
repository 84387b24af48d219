''' <summary>
''' Univerzální userControl získání hodnoty z klávesnice do zadaného jednotkového rozmezí
''' </summary>
Public Class InputBox

    ''' <summary>
    ''' Definuje, zda bude TextBox povolovat vkládat hodnotu v desetinném čísle
    ''' </summary>
    Private mDecimalNumber As Boolean = True
    ''' <summary>
    ''' Definuje zda bude TextBox povolovat kromě kladných i čísel záporných
    ''' </summary>
    Private mNegativeNumber As Boolean


#Region "EventHandler"
    ''' <summary>
    ''' Zavolá externí událost, pokud po kliknutí v PopisVyber dojde ke změně ukazatele.
    ''' </summary>
    Public Event SelectedVyber(ByVal sender As Object, ByVal ev As EventArgs)

    ''' <summary>
    ''' Zavolá externí událost, pokud po kliknutí v JednotkaCombo dojde ke změně ukazatele.
    ''' </summary>
    Public Event SelectedJednotka(ByVal sender As Object, ByVal ev As EventArgs)

    ''' <summary>
    ''' Zavolá externí událost, pri změně textBoxu
    ''' </summary>
    Public Event TextBox_Changed(ByVal sender As Object, ByVal ev As EventArgs)
#End Region

#Region "Properties"
    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje zobrazení popisu
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("Zobrazení popisu")> _
    Public Property Visible_Popis() As Boolean
        Get
            ' This returns the child's own Visible value, which reads False while the InputBox
            ' itself is hidden, even if it was set True.
            Return Popis.Visible
        End Get
        Set(ByVal value As Boolean)
            Popis.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje zobrazení Textboxu
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("Zobrazení textboxu")> _
    Public Property Visible_TextBox() As Boolean
        Get
            Return TextBox.Visible
        End Get
        Set(ByVal value As Boolean)
            TextBox.Visible = value
        End Set
    End Property


    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje zobrazení popisu vyberu
    ''' </summary>
    <System.ComponentModel.DefaultValue(False), System.ComponentModel.Description("Zobrazení PopisVyber")> _
    Public Property Visible_PopisVyber() As Boolean
        Get
            Return PopisVyber.Visible
        End Get
        Set(ByVal value As Boolean)
            PopisVyber.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje zobrazení vysledku
    ''' </summary>
    <System.ComponentModel.DefaultValue(False), System.ComponentModel.Description("Zobrazení vysledku")> _
    Public Property Visible_Vysledek() As Boolean
        Get
            Return Vysledek.Visible
        End Get
        Set(ByVal value As Boolean)
            Vysledek.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje zobrazení Jednoty
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("Zobrazení Jednotky")> _
    Public Property Visible_Jednotka() As Boolean
        Get
            Return Jednotka.Visible
        End Get
        Set(ByVal value As Boolean)
            Jednotka.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje zobrazení JednotkaCombo
    ''' </summary>
    <System.ComponentModel.DefaultValue(False), System.ComponentModel.Description("Zobrazení JednotkyCombo")> _
    Public Property Visible_JednotkaCombo() As Boolean
        Get
            Return JednotkaCombo.Visible
        End Get
        Set(ByVal value As Boolean)
            JednotkaCombo.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje možnost zadání desetinného čísla
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("Povoluje desetinná čísla")> _
    Public Property DecimalNumber() As Boolean
        Get
            ' The flag is read on every keystroke, so a change applies to the next key at once.
            ' Text already in the box is not checked again.
            Return mDecimalNumber
        End Get
        Set(ByVal value As Boolean)
            mDecimalNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Vlastnost, která nastaxuje nebo zjisťuje možnost zadání záporného čísla
    ''' </summary>
    <System.ComponentModel.DefaultValue(False), System.ComponentModel.Description("Povoluje záporná čísla")> _
    Public Property NegativeNumber() As Boolean
        Get
            Return mNegativeNumber
        End Get
        Set(ByVal value As Boolean)
            mNegativeNumber = value
        End Set
    End Property
#End Region

#Region "Methods"
    'Zobrazí bublinovou nápovědu při pohybu myši na popisu
    Private Sub Popis_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Popis.MouseHover
        ' Popis is limited to 200 pixels wide and may be clipped, so the tooltip shows the full
        ' caption.
        ToolTip1.SetToolTip(Popis, Popis.Text)
    End Sub

    'Nastaví viditelnost Teček podle toho jestli je popis zobrazen nebo ne
    Private Sub Popis_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Popis.VisibleChanged
        ' Tecky lies at the same point as Popis, so the dot leader is shown and hidden together
        ' with the caption.
        If (Popis.Visible = False) Then
            Tecky.Visible = False
        Else
            Tecky.Visible = True
        End If
    End Sub

    'Hlídá jakou hodnotu chce uživatel vložit do textboxu
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox.KeyPress
        ' Asc gives the character code. Accepted codes are 48 to 57 for digits, 44 for comma, 45
        ' for minus, 46 for period and 8 for backspace. Setting KeyAsc to 0 marks a rejected key,
        ' so keyAsc2 keeps the original character for the rewrites below.
        Dim KeyAsc As Short = CShort(Asc(e.KeyChar))
        Dim keyAsc2 As Short = KeyAsc
        ' Comparison binds tighter than And, so this reads DecimalNumber And (NegativeNumber =
        ' True). The four branches cover every combination of the two flags.
        If DecimalNumber And NegativeNumber = True Then
            If (KeyAsc < 48 Or KeyAsc > 57) And (KeyAsc <> 44) And (KeyAsc <> 45) And (KeyAsc <> 46) And (KeyAsc <> 8) Then
                KeyAsc = 0
            Else
                If KeyAsc = 45 Then
                    ' The minus sign is accepted only when the box is empty, so it can only stand
                    ' first. Selected text is not taken into account.
                    If (TextBox.Text <> String.Empty) Then
                        KeyAsc = 0
                    Else
                    End If
                ElseIf (KeyAsc = 44) Or (KeyAsc = 46) Then
                    ' Only one decimal separator is allowed, of either kind. Once "1,5" is typed,
                    ' a later "." is refused as well.
                    If (InStr(1, TextBox.Text, ",") <> 0) Or (InStr(1, TextBox.Text, ".") <> 0) Then
                        KeyAsc = 0
                    Else
                        ' A separator typed into an empty box is swallowed and the text becomes
                        ' "0" plus that separator, with the caret after it. Typing "." gives "0.".
                        ' Setting Text raises TextChanged, so TextBox_Changed fires here too.
                        If (TextBox.Text = String.Empty) Then
                            KeyAsc = 0
                            TextBox.Text = "0" & Chr(keyAsc2)
                            TextBox.SelectionStart = 2
                        ElseIf (TextBox.Text = "-") Then
                            KeyAsc = 0
                            TextBox.Text = "-0" & Chr(keyAsc2)
                            TextBox.SelectionStart = 3
                        Else
                        End If
                    End If
                Else
                End If
            End If
        ElseIf DecimalNumber And Not NegativeNumber Then
            If ((KeyAsc < 48) Or (KeyAsc > 57)) And (KeyAsc <> 44) And (KeyAsc <> 46) And (KeyAsc <> 8) Then
                KeyAsc = 0
            Else
                If (KeyAsc = 44) Or (KeyAsc = 46) Then
                    If (InStr(1, TextBox.Text, ",") <> 0) Or (InStr(1, TextBox.Text, ".") <> 0) Then
                        KeyAsc = 0
                    Else
                        If (TextBox.Text = String.Empty) Then
                            KeyAsc = 0
                            TextBox.Text = "0" & Chr(keyAsc2)
                            TextBox.SelectionStart = 2
                        Else
                        End If
                    End If
                Else
                End If
            End If
        ElseIf Not DecimalNumber And NegativeNumber Then
            If ((KeyAsc < 48) Or (KeyAsc > 57)) And (KeyAsc <> 45) And (KeyAsc <> 8) Then
                KeyAsc = 0
            Else
                If KeyAsc = 45 Then
                    If (TextBox.Text <> String.Empty) Then
                        KeyAsc = 0
                    Else
                    End If
                Else
                End If
            End If
        Else
            If ((KeyAsc < 48) Or (KeyAsc > 57)) And (KeyAsc <> 8) Then
                KeyAsc = 0
            Else
            End If
        End If
        ' Chr(0) together with Handled = True suppresses the key. Allowed keys pass through
        ' unchanged.
        e.KeyChar = Chr(KeyAsc)
        If KeyAsc = 0 Then
            e.Handled = True
        End If

    End Sub

    'Zobrazí bublinovou nápovědu při pohybu myši na Teckách
    Private Sub Tecky_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Tecky.MouseHover
        ' Hovering over the dots shows the caption text as well.
        ToolTip1.SetToolTip(Tecky, Popis.Text)
    End Sub

    'Zavolá externí událost např. zaškrtnutí
    Private Sub PopisVyber_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PopisVyber.SelectedIndexChanged
        ' The sender passed on is the InputBox, not the combo box. SelectedIndexChanged also fires
        ' when the index is changed from code.
        RaiseEvent SelectedVyber(Me, e)
    End Sub

    'Zavolá externí událost při výběru jednotky
    Private Sub JednotkaCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles JednotkaCombo.SelectedIndexChanged
        RaiseEvent SelectedJednotka(Me, e)
    End Sub

    'Zavolá externí událost pri změne textBoxu
    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox.TextChanged
        RaiseEvent TextBox_Changed(Me, e)
    End Sub
#End Region

End Class
