' Declares the child controls and shared fields of the Farbfenster user control, a
' designer-generated partial class. Controls declared WithEvents can be wired to handlers through
' Handles clauses. The field initializers run when the control is constructed, so the PowerPoint
' and ribbon references are fixed at that moment.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Interop.PowerPoint


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Farbfenster
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Custom As System.Windows.Forms.TabPage
    Friend WithEvents pres_text5 As System.Windows.Forms.Label
    Friend WithEvents pres_text4 As System.Windows.Forms.Label
    Friend WithEvents pres_text3 As System.Windows.Forms.Label
    Friend WithEvents pres_text2 As System.Windows.Forms.Label
    Friend WithEvents pres_text1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The pickColor and colorPicked picture boxes come in shape, text and rand pairs, and that set
    ''' is repeated with names ending in 2.
    ''' </summary>
    Friend WithEvents pickColor_shape As System.Windows.Forms.PictureBox
    Friend WithEvents colorPicked_shape As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents colorPicked_text As System.Windows.Forms.PictureBox
    Friend WithEvents pickColor_text As System.Windows.Forms.PictureBox
    Friend WithEvents colorPicked_rand As System.Windows.Forms.PictureBox
    Friend WithEvents pickColor_rand As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CSTM_rad_fix_colors As System.Windows.Forms.RadioButton
    Friend WithEvents CSTM_rad_flex_colors As System.Windows.Forms.RadioButton
    Friend WithEvents btn_add_schema_cstm As System.Windows.Forms.Button
    Friend WithEvents BlökToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents colorPicked2_text As System.Windows.Forms.PictureBox
    Friend WithEvents pickColor2_text As System.Windows.Forms.PictureBox
    Friend WithEvents colorPicked2_rand As System.Windows.Forms.PictureBox
    Friend WithEvents pickColor2_rand As System.Windows.Forms.PictureBox
    Friend WithEvents colorPicked2_shape As System.Windows.Forms.PictureBox
    Friend WithEvents pickColor2_shape As System.Windows.Forms.PictureBox
    Friend WithEvents ColorPickerOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowRGBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewColors As System.Windows.Forms.PictureBox
    Friend WithEvents Pipette_fill As System.Windows.Forms.PictureBox
    Friend WithEvents Pipette_outline As System.Windows.Forms.PictureBox
    Friend WithEvents Pipette_Text As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Because PowerPoint runs as a single instance, creating this object usually attaches to the
    ''' running application rather than starting a second one.
    ''' </summary>
    Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
    Dim farbe As Color, farbe_theme As Microsoft.Office.Core.MsoThemeColorIndex
    ''' <summary>
    ''' Holds whatever reference ThisAddIn.ribboninstanz has when the control is built; a later
    ''' assignment to that shared field is not seen here.
    ''' </summary>
    Dim ribboninstanz As Ribbon = ThisAddIn.ribboninstanz
    ''' <summary>
    ''' Class-level Dim makes this field private; invertiert starts as False.
    ''' </summary>
    Dim invertiert As Boolean
    ''' <summary>
    ''' Public, so code outside the control can read the picked components; each starts at 0 until a
    ''' pick sets it.
    ''' </summary>
    Public chosenR, chosenG, chosenB As Integer 'color picker


End Class
