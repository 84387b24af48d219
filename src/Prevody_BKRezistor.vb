' Computes a resistor's value and tolerance bounds from digit, multiplier and tolerance fields,
' and shows them in InputBox controls on the selected tab page. Vypocet only reads these fields,
' so they must be set before it runs. On TabPage2 it uses three digits; on any other tab it uses
' two. Each path scales the number, passes it through PrevJednotek, picks the unit label from the
' returned code, and then writes the value and both bounds.
Partial Public Class Prevody_BKRezistor
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents InputBox104 As EasyElectro.InputBox
    Friend WithEvents InputBox103 As EasyElectro.InputBox
    Friend WithEvents InputBox102 As EasyElectro.InputBox
    Friend WithEvents InputBox101 As EasyElectro.InputBox
    Friend WithEvents InputBox1 As EasyElectro.InputBox
    Friend WithEvents InputBox4 As EasyElectro.InputBox
    Friend WithEvents InputBox3 As EasyElectro.InputBox
    Friend WithEvents InputBox2 As EasyElectro.InputBox

#Region "Dim"
    ''' <summary>
    ''' Three-digit tab: p1, p2 and p3 are the digits, p4 is the multiplier, p5 is the tolerance
    ''' percent and pp5 is its label.
    ''' </summary>
    Dim p4 As Double, p2 As Double
    Dim p1 As Double, p3 As Double, p5 As Double
    Dim pp5 As String

    ''' <summary>
    ''' Two-digit tab: p101 and p102 are the digits, p104 is the multiplier, p105 is the tolerance
    ''' percent and pp105 is its label.
    ''' </summary>
    Dim p104 As Double
    Dim p102 As Double, p101 As Double, p105 As Double
    Dim pp105 As String
#End Region
#Region "Vypocet"
    Sub Vypocet()
        Dim value As Double
        Dim j As Byte
        Dim a As Double
        Dim b As Double
        Dim x As Byte
        Dim c As String
        Dim vyp(2) As Double

        ' With no tolerance label the percent becomes 0, so both bounds equal the value.
        If pp5 = String.Empty Then
            pp5 = "" : p5 = 0
        End If
        ' The two-digit tab instead falls back to 20 percent.
        If pp105 = String.Empty Then pp105 = "M ±20%" : p105 = 20
        If TabControl1.SelectedTab.Name = "TabPage2" Then
            ' The digits are joined as text and then converted, so 4, 7 and 0 give 470, not their
            ' sum.
            vyp(0) = p1 & p2 & p3
            vyp(1) = vyp(0) * p4
            ' Example: 470 times a multiplier of 100 is 47000, and dividing by 1000000 gives 0.047
            ' before PrevJednotek runs.
            value = vyp(1) / 1000000
            x = 4 : j = 7 : c = "M"
            PrevJednotek(value, c, x, j)
            ' After PrevJednotek, c is read as a number: 4 to 7 select Ω, KΩ, MΩ or GΩ, and any
            ' other value leaves the labels unchanged.
            If CByte(c) = 4 Then
                InputBox1.Jednotka.Text = "Ω"
                InputBox3.Jednotka.Text = "Ω"
                InputBox4.Jednotka.Text = "Ω"
            ElseIf CByte(c) = 5 Then
                InputBox1.Jednotka.Text = "KΩ"
                InputBox3.Jednotka.Text = "KΩ"
                InputBox4.Jednotka.Text = "KΩ"
            ElseIf CByte(c) = 6 Then
                InputBox1.Jednotka.Text = "MΩ"
                InputBox3.Jednotka.Text = "MΩ"
                InputBox4.Jednotka.Text = "MΩ"
            ElseIf CByte(c) = 7 Then
                InputBox1.Jednotka.Text = "GΩ"
                InputBox3.Jednotka.Text = "GΩ"
                InputBox4.Jednotka.Text = "GΩ"
            End If
            InputBox1.Vysledek.Text = Format(value, Desetiny)
            InputBox2.Vysledek.Text = pp5
            ' Example: a value of 4.7 with p5 at 5 gives bounds of 4.465 and 4.935.
            a = value - (value / 100 * p5)
            InputBox3.Vysledek.Text = Format(a, Desetiny)
            b = value + (value / 100 * p5)
            InputBox4.Vysledek.Text = Format(b, Desetiny)
        Else
            ' Example: digits 1 and 0 give 10.
            vyp(0) = p101 & p102
            vyp(1) = vyp(0) * p104
            value = vyp(1) / 1000000
            x = 4 : j = 7 : c = "M"
            PrevJednotek(value, c, x, j)
            If c = 4 Then
                InputBox101.Jednotka.Text = "Ω"
                InputBox103.Jednotka.Text = "Ω"
                InputBox104.Jednotka.Text = "Ω"
            ElseIf c = 5 Then
                InputBox101.Jednotka.Text = "KΩ"
                InputBox103.Jednotka.Text = "KΩ"
                InputBox104.Jednotka.Text = "KΩ"
            ElseIf c = 6 Then
                InputBox101.Jednotka.Text = "MΩ"
                InputBox103.Jednotka.Text = "MΩ"
                InputBox104.Jednotka.Text = "MΩ"
            ElseIf c = 7 Then
                InputBox101.Jednotka.Text = "GΩ"
                InputBox103.Jednotka.Text = "GΩ"
                InputBox104.Jednotka.Text = "GΩ"
            End If
            InputBox101.Vysledek.Text = Format(value, Desetiny)
            InputBox102.Vysledek.Text = pp105
            a = value - (value / 100 * p105)
            InputBox103.Vysledek.Text = Format(a, Desetiny)
            b = value + (value / 100 * p105)
            InputBox104.Vysledek.Text = Format(b, Desetiny)
        End If

    End Sub
#End Region
End Class
