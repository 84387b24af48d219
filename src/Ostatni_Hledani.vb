<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Ostatni_Hledani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control below, so no control field may be touched before
    ''' this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' MyBase.Dispose sits in Finally so the base form still releases its handle even if
        ' disposing the component container throws.
        Try
            ' components stays Nothing when the designer added no non-visual components, hence the
            ' check; managed members are released only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Proměné, pro prokazání vyhledávání
    Dim StopHledani, SmazatStatistiku As Byte 'proměnná na kterojí zjistím , že máte stisknutě tlačítko stop při vyhledávání, pokud je 1, tak ukončím vyhledávání
    Dim Koeficient, TimeStart As Integer
    'Tisk
    Dim pageWidth, pageHeight As Integer
    ''' <summary>
    ''' The print layout starts in landscape unless this flag is changed.
    ''' </summary>
    Private tLandscape As Boolean = True
    Private MaxColums As Integer
    ' Souřadnice pro bod 00
    Dim X, X0, X01, X02, X03, X04, X1, X11, X2, W0, W1, W2, W3, W4 As Integer
    Dim Y As Integer
    ' Souřadnice pro bod 00
    Dim W101, W102, W103, W104 As Integer

    ''' <summary>
    ''' Field initializers run before the body of New, so VeliskostFontNadpis must already be
    ''' available at construction; its value is read once, and later changes do not resize this
    ''' font.
    ''' </summary>
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Underline Or FontStyle.Bold)
    Private headerTableFont As New Font("Arial", 10, FontStyle.Bold)
    Private itemFont As New Font("Arial", 10)

    ''' <summary>
    ''' Byte keeps Korekce within 0 to 255, and any arithmetic that pushes it past that range throws
    ''' OverflowException.
    ''' </summary>
    Dim Korekce As Byte = 10
    Dim itm As Integer
End Class
