' Partial Windows Forms class that builds its layout through the designer and releases designer
' components when disposed. It also declares the printing state: page size, an orientation flag,
' column and coordinate counters, and three fonts.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Zapojeni_Delice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container exists only when the designer has added components, so the
            ' Nothing check is needed. Managed cleanup runs only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still released if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '===================================================================
    '                   Vzhled, parametry modulu
    '===================================================================

#Region "Vzhled, parametry modulu"
    '-------------------------     INICIALIZACE    ---------------------
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

    '===================================================================
    '                               TISK
    '===================================================================

    Private pageWidth As Integer
    Private pageHeight As Integer
    Private tLandscape As Boolean = True         'false = normal       true = landscape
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
    Private Y As Integer
    ''' <summary>
    ''' These fonts are created once per form instance by field initialisers, which run before
    ''' InitializeComponent in the constructor.
    ''' </summary>
    Private tableFont As New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Private headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Private itemFont As New Font("Arial", 10)

    ''' <summary>
    ''' Declared as Byte, so it can only hold 0 to 255.
    ''' </summary>
    Private Korekce As Byte = 10

    Private itm As Integer

End Class
