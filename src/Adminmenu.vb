Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes this field Private to the form, so all parts of this partial class
    ''' can use it but nothing outside can. It attaches to the running PowerPoint, and since it is
    ''' not declared WithEvents, no PowerPoint application events reach this form through it.
    ''' </summary>
    Dim ppt As New PowerPoint.Application

End Class
