' Declares a Windows Forms window, with fields for its controls and for the state used to print a
' table, such as page size, an orientation flag and fonts. The constructor runs the base Form
' constructor and then InitializeComponent, and Dispose releases the components container before
' handing off to the base class.
Imports System.Drawing.Printing.PrintDocument
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Zapojeni_Rozsahy
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose still runs even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call, not from finalization,
            ' and only when it was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicPridej101 As System.Windows.Forms.PictureBox
    Friend WithEvents Pridat101 As System.Windows.Forms.Button
    Friend WithEvents ListView101 As System.Windows.Forms.ListView
    Friend WithEvents InputBox101 As EasyElectro.InputBox
    Friend WithEvents PictureBox101_0 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel102 As System.Windows.Forms.Panel

    Private pageWidth As Integer
    Private pageHeight As Integer
    Dim tLandscape As Boolean = True

    'deklarace promìnných pro tisk tabulky
    Private MaxColums As Integer

    Private X, X0, X01, X02, X1, X11, X2 As Integer
    Private W0, W1, W2 As Integer
    Private Y As Integer
    ''' <summary>
    ''' The Font constructor takes its size as a Single, so the value is converted with CSng first.
    ''' </summary>
    Private tableFont As New Font("Tahoma", CSng(VeliskostFontNadpis), System.Drawing.FontStyle.Bold)
    Dim headerFont As New Font("Arial", 10, FontStyle.Bold Or FontStyle.Underline)
    Dim itemFont As New Font("Arial", 10)
    ''' <summary>
    ''' As a Byte, this value must stay within 0 to 255.
    ''' </summary>
    Dim Korekce As Byte = 10
#Region "Command"
    Dim itm As Integer
    Dim PomocStara1 As Double
    Dim PomocStara101 As Double
#End Region
End Class
