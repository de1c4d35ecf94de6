' Holds a Windows Forms user control's state: a square string grid with a matching color grid,
' public fields for a current index, name, value, workbook path and load-error flag, and Excel
' interop references, while the constructor only builds the layout.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public aktuellesDatenfeld As Integer
    Public Datafield_Name As String
    Public Datafield_value As String
    Public FC_Exceldatei_mitPfad As String
    Public ladefehler_da As Boolean
    Dim oeffnungszeit_neu As String

    Public MaximaleAnzahl_Datenfelder As Integer = 5000
    ''' <summary>
    ''' VB bounds are upper bounds, so each dimension has 5001 slots, 0 to 5000, sized once at
    ''' construction; later changes to the maximum do not resize it.
    ''' </summary>
    Public Datenbank(MaximaleAnzahl_Datenfelder, MaximaleAnzahl_Datenfelder) As String
    ''' <summary>
    ''' The same bounds as Datenbank, so any index pair fits both.
    ''' </summary>
    Public Datenbank_color(MaximaleAnzahl_Datenfelder, MaximaleAnzahl_Datenfelder) As System.Drawing.Color

    Private FC_EXC As Microsoft.Office.Interop.Excel.Application
    Private FC_Datei As Microsoft.Office.Interop.Excel.Workbook
    Private FC_Blatt As Microsoft.Office.Interop.Excel.Worksheet
    Dim global_Anzahl_diagram As Integer


    ' Store a reference to the running Excel visible instance.
    Private oExcel_App As Microsoft.Office.Interop.Excel.Application
    Private oXLS As Object
    ' Flag to find running instance
    Private bExcelVorhanden As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
