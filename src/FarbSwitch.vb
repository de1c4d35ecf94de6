Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form release its handle even if disposing the component container
        ' throws.
        Try
            ' components stays Nothing unless the designer added components that need it, and it
            ' is released only on explicit disposal, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pres_Color18 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color17 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color16 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color15 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color14 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color13 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color12 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color11 As System.Windows.Forms.PictureBox
    Friend WithEvents pres_Color20 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' PowerPoint runs as a single instance, so this attaches to the running application whose
    ''' active window is read below.
    ''' </summary>
    Private PPT As PowerPoint.Application = New PowerPoint.Application
    Private auswahl As Integer
    ''' <summary>
    ''' Declared as String, so these start as Nothing rather than an empty string until assigned.
    ''' </summary>
    Dim farbe1_neu, farbe2_neu, farbe3_neu, farbe4_neu, farbe5_neu, farbe6_neu, farbe7_neu, farbe8_neu, farbe9_neu, farbe10_neu As String
    Dim nur_diese_Foie As Boolean
    Dim laufindex As Integer
    ''' <summary>
    ''' Field initializers run in declaration order, so PPT must stay declared above this line. This
    ''' reads the slide index once, during construction and before InitializeComponent, so it does
    ''' not follow later slide changes. Without an active window whose selection contains slides,
    ''' it stays Nothing.
    ''' </summary>
    Dim aktuell As Object = AktuellerFolienIndex()

    Private Function AktuellerFolienIndex() As Object
        Try
            Return PPT.ActiveWindow.Selection.SlideRange.SlideIndex
        Catch ex As System.Runtime.InteropServices.COMException
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Declared as Integer, so these start at 0 until assigned.
    ''' </summary>
    Dim farbwahl1, farbwahl2, farbwahl3, farbwahl4, farbwahl5, farbwahl6, farbwahl7, farbwahl8, farbwahl9, farbwahl10 As Integer

    ''' <summary>
    ''' By the time InitializeComponent runs, all field initializers, including the PowerPoint
    ''' lookup, have already completed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
