' Designer-side partial of a Windows Forms form that holds layout state and control references.
' The private fields keep page size and orientation, a column count, horizontal and vertical
' coordinates, fonts and a correction value. Dispose releases the designer's component container
' before handing off to the base form. The Friend WithEvents fields reference picture boxes, group
' boxes, radio buttons, check boxes and EasyElectro.InputBox controls, in 1xx, 2xx and 3xx
' numbered series.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Zapojeni_Usmernovace
    Inherits System.Windows.Forms.Form

#Region "Vlastnosti"
    Private pageWidth As Integer
    Private pageHeight As Integer
    ''' <summary>
    ''' Starts as True, so a new form instance begins with landscape pages.
    ''' </summary>
    Private tLandscape As Boolean = True     '//orientace stránek

    Private MaxColums As Integer
    ''' <summary>
    ''' No initializers here, so every one of these starts at 0 until assigned.
    ''' </summary>
    Private X, X0, X01, X02, X1, X11, X2, W0, W1, W2, Y As Integer

    ''' <summary>
    ''' VeliskostFontNadpis is not declared in this class; its value is read when field initializers
    ''' run as the form is constructed.
    ''' </summary>
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    ''' <summary>
    ''' CType wraps the Bold Or Underline combination so the font gets both styles as one FontStyle
    ''' value.
    ''' </summary>
    Private headerFont As New Font("Arial", 10, CType((FontStyle.Bold Or FontStyle.Underline), FontStyle))
    Private itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' As a Byte, this can only hold 0 to 255; it starts at 10.
    ''' </summary>
    Private Korekce As Byte = 10
    Private itm As Integer
#End Region

    ''' <summary>
    ''' Dim at class level makes this a private field, the same as the Private declarations above.
    ''' </summary>
    Dim be As Integer

    ''' <summary>
    ''' Field initializers have already run when InitializeComponent builds the controls here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' When disposing is False, the container is skipped and only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents PictureBox203 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox202 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox201 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox301 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton302 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton301 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox304 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox303 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox302 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox301 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox103 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox111 As EasyElectro.InputBox
    Friend WithEvents InputBox109 As EasyElectro.InputBox
    Friend WithEvents InputBox108 As EasyElectro.InputBox
    Friend WithEvents InputBox107 As EasyElectro.InputBox
    Friend WithEvents InputBox106 As EasyElectro.InputBox
    Friend WithEvents InputBox105 As EasyElectro.InputBox
    Friend WithEvents GroupBox302 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox302 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox301 As System.Windows.Forms.CheckBox
    Friend WithEvents InputBox304 As EasyElectro.InputBox
    Friend WithEvents InputBox303 As EasyElectro.InputBox
    Friend WithEvents InputBox302 As EasyElectro.InputBox
    Friend WithEvents InputBox301 As EasyElectro.InputBox
    Friend WithEvents GroupBox203 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox211 As EasyElectro.InputBox
    Friend WithEvents InputBox209 As EasyElectro.InputBox
    Friend WithEvents InputBox208 As EasyElectro.InputBox
    Friend WithEvents InputBox207 As EasyElectro.InputBox
    Friend WithEvents InputBox206 As EasyElectro.InputBox
    Friend WithEvents InputBox205 As EasyElectro.InputBox
    Friend WithEvents GroupBox303 As System.Windows.Forms.GroupBox
    Friend WithEvents InputBox311 As EasyElectro.InputBox
    Friend WithEvents InputBox309 As EasyElectro.InputBox
    Friend WithEvents InputBox308 As EasyElectro.InputBox
    Friend WithEvents InputBox307 As EasyElectro.InputBox
    Friend WithEvents InputBox306 As EasyElectro.InputBox
    Friend WithEvents InputBox305 As EasyElectro.InputBox
    Friend WithEvents InputBox10 As EasyElectro.InputBox
    Friend WithEvents InputBox110 As EasyElectro.InputBox
    Friend WithEvents InputBox210 As EasyElectro.InputBox
    Friend WithEvents InputBox310 As EasyElectro.InputBox
End Class
