Imports System.Drawing.Printing
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Veliciny_Indukce
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents controls below stay Nothing until InitializeComponent creates them, so no
    ''' control can be used before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not from the finalizer.
        ' components stays Nothing when the designer added no such components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form must release its handle and child controls whatever disposing is, so this
        ' call stays outside the If.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'deklarace proměnných

    'vodice 1
    Dim PrumerVodice1 As Double
    Dim IzolVodic1 As Double

    'vodice 2
    Dim PrumerVodice101 As Double
    Dim IzolVodic101 As Double

    'Rozměry stránky
    Private pageWidth As Integer
    Private pageHeight As Integer


    ''' <summary>
    ''' Starts True, so landscape is the default orientation.
    ''' </summary>
    Private tLandscape As Boolean = True 'Na šířku nastaveno
    Private MaxColums As Integer


    'Pozice na stránce, kam má být tabulka vytisknuta
    Dim X As Integer
    Dim X0 As Integer
    Dim X01 As Integer
    Dim X02 As Integer
    Dim X1 As Integer
    Dim X11 As Integer
    Dim X2 As Integer
    Dim W0 As Integer
    Dim W1 As Integer
    Dim W2 As Integer
    Dim Y As Integer

    ''' <summary>
    ''' Field initializers run before the constructor body, so VeliskostFontNadpis must already have
    ''' its value when the form is created.
    ''' </summary>
    Dim tableFont As Font = New Font("Tahoma", VeliskostFontNadpis, FontStyle.Bold)
    Dim headerFont As Font = New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As Font = New Font("Arial", 10)

    ''' <summary>
    ''' As a Byte this can only hold 0 to 255.
    ''' </summary>
    Private Korekce As Byte = 10
    Private itm As Integer
End Class
